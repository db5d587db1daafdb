Imports CALDATO.Termostrisce.Models

Namespace Classes

    ''' <summary>
    ''' One row of a bill-of-quantities or price table of the report. What Dato1 to Dato4 hold
    ''' depends on the table (see the cell writers of ReportBuilder).
    ''' </summary>
    Public Class ItemComputo
        Public Property Tipo As String
        Public Property Caratteristica As Integer
        Public Property Dato1 As String
        Public Property Dato2 As String
        Public Property Dato3 As String
        Public Property Dato4 As String
        Public Property DN As String
        Public Property Numero As Integer
        Public Property Lunghezza As Double
    End Class

    ''' <summary>One pipe section of the supply or return network table.</summary>
    Public Class ItemTubazioni
        Public Property Nodi As String
        Public Property TotaleLunghezza As Double
        Public Property TotaleCurve As Double
        Public Property DNTubo As String
        Public Property Portata As Double
        Public Property Velocita As Double
        Public Property TotaleDPBil As Double
        Public Property TotaleDPTermo As Double
        Public Property TotaleDPTubo As Double
        Public Property TotaleDPValle As Double
    End Class

    ''' <summary>One line of a strip: its number, length, pressure drop and output.</summary>
    Public Class ItemLunghezzaTermostrisce
        Public Property Numero As Integer
        Public Property Lunghezza As Double
        Public Property Dp As Double
        Public Property Resa As Double
    End Class

    ''' <summary>A strip with its zone, total line length and total output.</summary>
    Public Class ItemZoneTermostrisce
        Public Sub New(zona As DatiZone, termostrisce As DatiTermostrisce, totaleLength As Double, totaleResa As Double)
            Me.Zona = zona
            Me.Termostrisce = termostrisce
            Me.TotaleLength = totaleLength
            Me.TotaleResa = totaleResa
        End Sub
        Public ReadOnly Property Zona As DatiZone
        Public ReadOnly Property Termostrisce As DatiTermostrisce
        Public ReadOnly Property TotaleLength As Double
        Public ReadOnly Property TotaleResa As Double
    End Class

    ''' <summary>
    ''' The unit heaters of one model in one zone: IdZona holds the zone number and Zona its
    ''' description; Resa is the output of one unit.
    ''' </summary>
    Public Class ItemZoneUsp
        Public Property IdZona As Integer
        Public Property Zona As String
        Public Property Modello As String
        Public Property Quantita As Integer
        Public Property Resa As Double
    End Class

    ''' <summary>An accessory of the catalogue with the quantity chosen and its unit price.</summary>
    Public Class ComputoAccData
        Public Property AccCode As String
        Public Property AccDescr As String
        Public Property AccQuantity As Double
        Public Property AccUnitOfMeasure As String
        Public Property AccUnitPrice As Double
    End Class

End Namespace

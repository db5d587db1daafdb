' Maps each row of the Tratti table to one object through data annotations, with every property
' without a Column attribute bound to the column of the same name.
Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema

<Table("Tratti")>
Public Class DatiTratti
    ''' <summary>
    ''' ID is the primary key that identifies each row, and the Column attribute is needed because
    ''' its column is named IDTratto, not ID.
    ''' </summary>
    <Key()>
    <Column("IDTratto")>
    Public Property ID As Integer
    Public Property TipoRete As Integer
    Public Property TipoTratto As Integer
    Public Property NumTratto As Integer
    Public Property IDArchTubo As Integer
    Public Property NI As Integer
    Public Property PianoI As Integer
    Public Property NF As Integer
    Public Property PianoF As Integer
    Public Property Lunghezza As Double
    Public Property CorrLunghezza As Double
    Public Property Portata As Double
    Public Property Velocita As Double
    Public Property DPTubo As Double
    Public Property DPAccid As Double
    Public Property DPBil As Double
    Public Property DPTermo As Double
    Public Property DPValle As Double
End Class

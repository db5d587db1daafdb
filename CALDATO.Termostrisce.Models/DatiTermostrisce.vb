Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema

''' <summary>
''' The Table attribute binds each class to the named table, and a property without a Column
''' attribute reads and writes the column of the same name, so renaming such a property also renames
''' the column it maps to.
''' </summary>
<Table("DatiUsp")>
Public Class DatiUsp
    ''' <summary>
    ''' EF materializes rows through this parameterless constructor, so it must remain.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The ID property reads and writes the IDAero column.
    ''' </summary>
    <Key, Column("IDAero")>
    Public Property ID As Integer
    ''' <summary>
    ''' IdZona carries the stored key value, while ParentZona is the object form of the same link,
    ''' so the two must refer to the same DatiZone row when both are set.
    ''' </summary>
    Public Property IdZona As Integer
    ''' <summary>
    ''' The context configures this as a required relation, so IdZona must match an existing
    ''' DatiZone row when saving.
    ''' </summary>
    Public Property ParentZona As DatiZone
    Public Property GruppoDatiTecnici As Integer
    Public Property Progressivo As Integer
    Public Property Numero As String
    Public Property DP As Double
    Public Property Portata As Double
    Public Property Resa As Double
    Public Property Modello As String
    Public Property Batteria As Integer
    Public Property Poli As Integer
    Public Property ContenutoAcqua As Double
End Class

''' <summary>
''' DatiZone holds no collection back to the rows that point at it; DatiUsp and DatiTermostrisce
''' each navigate to it only from their own side.
''' </summary>
<Table("DatiZone")>
Public Class DatiZone
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Column("ID") names the same column the ID property would map to by default, so the attribute
    ''' only makes the mapping explicit.
    ''' </summary>
    <Key, Column("ID")>
    Public Property ID As Integer
    Public Property Zona As Integer
    Public Property NumeroPiano As Integer
    Public Property IDUnivoco As String
    Public Property Descrizione As String
    Public Property SupPianta As Double
    Public Property Altezza As Integer
    Public Property Volume As Double
    Public Property Temperatura As Integer
    Public Property Fabbisogno As Double
    Public Property Percentuale As Double
    Public Property TipoDiCalcolo As Integer
    Public Property Lunghezza As Double
    Public Property Larghezza As Double
    Public Property FlagAggiornato As Integer
End Class

<Table("DatiGenerali")>
Public Class DatiGenerali
    Public Sub New()
    End Sub
    <Key>
    Public Property ID As Integer
    Public Property Progettista As String
    Public Property Edificio As String
    Public Property Indirizzo As String
    Public Property Note As String
    ''' <summary>
    ''' Data is kept as a String, so any parsing or date format is left to the code that reads it.
    ''' </summary>
    Public Property Data As String
    Public Property TemperaturaMandata As Integer
    Public Property SaltoTermico As Integer
    Public Property TipoEsecuzione As Integer
    Public Property IGA_Unit As String
    Public Property IGA_NumberFormat As String
    Public Property IGA_GridStep As String
    Public Property TipoProgetto As Integer
    Public Property TipoDiamTermo As Integer
    Public Property PortataPompa As Double
    Public Property PrevalenzaPompa_A As Double
    Public Property PrevalenzaPompa_R As Double
    Public Property ContH2OTot As Double
End Class

<Table("LunghezzaStriscie")>
Public Class LunghezzaStriscie
    Public Sub New()
    End Sub
    ''' <summary>
    ''' IDLinea is both the key and the column name, so LunghezzaStriscie rows are found by line
    ''' rather than by IDCalc.
    ''' </summary>
    <Key, Column("IDLinea")>
    Public Property IDLinea As Integer
    ''' <summary>
    ''' IDCalc is the foreign key to DatiTermostrisce.ID through ParentTermostriscia. IDSZona has no
    ''' configured relation and is only a plain value.
    ''' </summary>
    Public Property IDCalc As Integer
    ''' <summary>
    ''' ParentTermostriscia points to the DatiTermostrisce row whose ID, stored in the IDCalc
    ''' column, equals IDCalc here.
    ''' </summary>
    Public Property ParentTermostriscia As DatiTermostrisce
    Public Property IDSZona As Integer
    Public Property ProgrDSerie As Integer
    Public Property DBCID As String
    Public Property NumeroLinea As Integer
    Public Property Piano As Integer
    Public Property Orientamento As Integer
    Public Property TipoAndataRitorno As Integer
    ''' <summary>
    ''' LunghezzaReale is stored in the column named Lunghezza, so queries on that column must use
    ''' this property.
    ''' </summary>
    <Column("Lunghezza")>
    Public Property LunghezzaReale As Integer
    Public Property Verso As Integer

    Public Property Progressivo As Integer
    Public Property Numero As String
    Public Property DPStriscia As Double
    Public Property ResaStriscia As Double
    Public Property PortataStriscia As Double
    Public Property ContH2OStriscia As Double
    ''' <summary>
    ''' Both flags are Boolean here, while DatiZone.FlagAggiornato is an Integer, so the same column
    ''' name does not mean the same type across tables.
    ''' </summary>
    Public Property FlagAggiornato As Boolean
    Public Property FlagRimuovi As Boolean
End Class

<Table("DatiTermostrisce")>
Public Class DatiTermostrisce
    Public Sub New()
    End Sub
    ''' <summary>
    ''' ID maps to IDCalc, which is the value LunghezzaStriscie.IDCalc refers to, so the strip rows
    ''' for a calculation share this number.
    ''' </summary>
    <Key, Column("IDCalc")>
    Public Property ID As Integer
    ''' <summary>
    ''' IdZona is mapped to IDZona explicitly, unlike DatiUsp.IdZona, which relies on the default
    ''' mapping by property name.
    ''' </summary>
    <Column("IDZona")>
    Public Property IdZona As Integer
    Public Property ParentZona As DatiZone
    Public Property IDDatiArch As Integer
    Public Property GruppoDatiTecnici As Integer
    Public Property Modello As String
    Public Property Orientamento As Integer
    Public Property TipoDiCalcolo As Integer
    Public Property TipoAndataRitorno As Integer
    Public Property NLinee As Integer
    Public Property LunghezzaLinee As Integer
    Public Property ResaTot As Double
    Public Property ResaLin As Double
    Public Property ResaColl As Double
    Public Property DpLinea As Double
    Public Property DpLineaAlM As Double
    Public Property ValoreY As Double
    Public Property PortataTot As Double
    Public Property PortataLin As Double
    Public Property ContH2O As Double
    Public Property ContH2OAlM As Double
    Public Property ContH2OColl As Double
    Public Property Altezza As Double
    Public Property InterasseLinee As Double
End Class

''' <summary>
''' Only the key is mapped, so EF can read and match rows of DatiEdifici but ignores any other
''' columns the table has.
''' </summary>
<Table("DatiEdifici")>
Public Class DatiEdifici
    Public Sub New()
    End Sub
    <Key>
    Public Property ID As Integer
End Class

''' <summary>
''' The class name DatiNodi differs from its table name Nodi, so queries and SQL must use Nodi.
''' </summary>
<Table("Nodi")>
Public Class DatiNodi
    Public Sub New()
    End Sub
    ''' <summary>
    ''' ID reads and writes the IDNodo column.
    ''' </summary>
    <Key, Column("IDNodo")>
    Public Property ID As Integer
    ''' <summary>
    ''' DBCID also appears on LunghezzaStriscie, but no attribute here links the two tables through
    ''' it.
    ''' </summary>
    Public Property DBCID As String
    Public Property Piano As Integer
    Public Property NumNodo As Integer
    Public Property TipoNodo As Integer
    Public Property IDTerminale As Integer
    Public Property TipoRete As Integer
End Class

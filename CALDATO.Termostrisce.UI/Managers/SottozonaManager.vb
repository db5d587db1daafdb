' Reads and writes one Sottozona as a row of the DatiSottozone table, keyed by IDSZona, through
' the inherited table-provider routines. Load, Save, Update and Delete run only when the obj
' argument is exactly a SottozoneManager. Any other caller gets False and a console message. Load
' fills the held sub-zone from the row, while Save and Update write the values returned by its
' GetData. Save and Update act on the sub-zone's current IDSZona, so it must be set before they
' are called.
Imports CALDATO.Termostrisce.UI.Classes
Imports CALDATO.Termostrisce.UI.Services

Namespace Managers

    <System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)>
    Public Class SottozonaManager
        Inherits TableScriptBaseProvider

#Region "PRIVATE VARS"

        ''' <summary>
        ''' The single sub-zone this manager reads into and writes from. It is fixed by the
        ''' constructor.
        ''' </summary>
        Private mSottozona As Sottozona

#End Region

#Region "PUBLIC FUNCTIONS"

        Sub New(ByVal sZona As Sottozona)

            MyBase.New("DatiSottozone")
            ' Tells the base provider which column holds the row key used by the row routines.
            mRowID = "IDSZona"
            mSottozona = sZona
        End Sub


        Public Function Load(ByVal IDSZona As Integer, ByRef databaseProvider As SqlDatabaseProvider, ByRef obj As Object) As Boolean

            ' The check uses exact type identity, so a class derived from SottozoneManager is
            ' refused too.
            Dim returnVal As Boolean = False
            ' Il metodo Load deve essere invocato solo dalla classe gestione Sottozone (SottozoneManager)
            If (obj.GetType Is GetType(SottozoneManager)) Then

                Try
                    Dim row As DataRow = MyBase.LoadRow(IDSZona, databaseProvider)
                    If (row IsNot Nothing) Then
                        ' If no row exists for IDSZona, the sub-zone is left unchanged and the
                        ' method returns False.
                        returnVal = mSottozona.LoadData(row)
                    End If
                Catch ex As Exception
                    Const sError As String = "ERROR- SottozonaManager.load: "

                    ' Exceptions are written to the console rather than the log, and the method
                    ' returns False.
                    Console.WriteLine(sError & ex.Message & vbCrLf & vbCrLf)
                End Try
            Else
                Const sError As String = "ERROR- SottozonaManager.load: "

                Console.WriteLine(sError & "Non e' possibile leggere da db una singola sottozona al di fuori del SottozoneManager" & vbCrLf & vbCrLf)
            End If
            Return returnVal
        End Function

        Public Function Save(ByRef databaseProvider As SqlDatabaseProvider, ByRef obj As Object) As Boolean

            Dim returnVal As Boolean = False
            ' Il metodo Save deve essere invocato solo dalla classe gestione Sottozone (SottozoneManager)
            If (obj.GetType Is GetType(SottozoneManager)) Then
                ' The insert uses the sub-zone's own IDSZona as key. IsExisting can tell
                ' beforehand whether that key is already present.
                returnVal = MyBase.InsertRow(mSottozona.IDSZona, mSottozona.GetData, databaseProvider)
            Else
                Const sError As String = "ERROR- SottozonaManager.save: "

                Console.WriteLine(sError & "Non e' possibile salvare in db una singola sottozona al di fuori del SottozoneManager" & vbCrLf & vbCrLf)
            End If
            Return returnVal
        End Function

        Public Function Update(ByRef databaseProvider As SqlDatabaseProvider, ByRef obj As Object) As Boolean

            Dim returnVal As Boolean = False
            ' Il metodo Update deve essere invocato solo dalla classe gestione Sottozone (SottozoneManager)
            If (obj.GetType Is GetType(SottozoneManager)) Then
                returnVal = MyBase.UpdateRow(mSottozona.IDSZona, mSottozona.GetData, databaseProvider)
            Else
                Const sError As String = "ERROR- SottozonaManager.update: "

                Console.WriteLine(sError & "Non e' possibile aggiornare in db una singola sottozona al di fuori del SottozoneManager" & vbCrLf & vbCrLf)
            End If
            Return returnVal
        End Function

        Public Function Delete(ByRef databaseProvider As SqlDatabaseProvider, ByRef obj As Object) As Boolean

            Dim returnVal As Boolean = False
            ' Il metodo delete deve essere invocato solo dalla classe gestione Sottozone (SottozoneManager)
            If (obj.GetType Is GetType(SottozoneManager)) Then
                ' Removes the row keyed by the held sub-zone's IDSZona. The in-memory object
                ' itself is not cleared.
                returnVal = MyBase.DeleteRow(mSottozona.IDSZona, databaseProvider)
            Else
                Const sError As String = "ERROR- SottozonaManager.delete: "

                Console.WriteLine(sError & "Non e' possibile eliminare dal db una singola sottozona al di fuori del SottozoneManager" & vbCrLf & vbCrLf)
            End If
            Return returnVal
        End Function

        ''' <summary>
        ''' The only member with no caller check: it only asks the base provider whether a row with
        ''' this key exists.
        ''' </summary>
        Public Function IsExisting(ByVal IDSZona As Integer, ByRef databaseProvider As SqlDatabaseProvider) As Boolean

            Return (MyBase.RowExists(IDSZona, databaseProvider))
        End Function

#End Region

    End Class ' SottozonaManager
End Namespace

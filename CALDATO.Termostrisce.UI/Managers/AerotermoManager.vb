' Persists one Aerotermo in the DatiUSP table, reusing the row helpers of TableScriptBaseProvider
' with IDAero as the key. Each manager is bound at construction to a single Aerotermo, and Load,
' Save, Update and Delete act on that object. These four methods touch the database only when obj
' is exactly an AerotermiManager; a subclass also fails the GetType Is comparison. Otherwise they
' write an error line to the console and return False. IsExisting has no caller check.
Namespace Managers
    <Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> Public Class AerotermoManager
        Inherits Services.TableScriptBaseProvider

        Private mAerotermo As Classes.Aerotermo

        Public Sub New(ByRef aerotermo As Classes.Aerotermo)
            MyBase.New("DatiUSP")
            ' Key column for this table; every helper below gets either mAerotermo.IDAero or the
            ' IDAero argument as the row id.
            MyBase.mRowID = "IDAero"
            mAerotermo = aerotermo
        End Sub

        ''' <summary>
        ''' Fills the bound Aerotermo in place rather than returning a new object. A missing row
        ''' leaves it untouched and returns False, and exceptions are logged.
        ''' </summary>
        Public Function Load(IDAero As Integer, ByRef databaseProvider As Services.SqlDatabaseProvider, ByRef obj As Object) As Boolean
            Dim result As Boolean = False
            ' obj.GetType is evaluated outside any Try, so passing Nothing throws a
            ' NullReferenceException to the caller.
            If obj.GetType Is GetType(AerotermiManager) Then
                Try
                    Dim row As DataRow = MyBase.LoadRow(IDAero, databaseProvider)
                    If row IsNot Nothing Then
                        mAerotermo.LoadData(row)
                        result = True
                    End If
                Catch ex As Exception
                    Common.LogProvider.LogException(String.Format("{0}.{1}", Me.GetType.Name, Reflection.MethodInfo.GetCurrentMethod()), ex)
                End Try
            Else
                Console.WriteLine("ERROR- AerotermoManager.load: Non e' possibile leggere da db un singolo aerotermo al di fuori del AllAerotermiManager" & ControlChars.CrLf & ControlChars.CrLf)
            End If
            Return result
        End Function

        Public Function Save(ByRef databaseProvider As Services.SqlDatabaseProvider, ByRef obj As Object) As Boolean
            Dim result As Boolean = False
            If obj.GetType Is GetType(AerotermiManager) Then
                ' Inserts using the object's current IDAero and whatever GetData returns at this
                ' moment.
                result = MyBase.InsertRow(mAerotermo.IDAero, mAerotermo.GetData, databaseProvider)
            Else
                Console.WriteLine("ERROR- AerotermoManager.save: Non e' possibile salvare in db un singolo aerotermo al di fuori del AllAerotermiManager" & ControlChars.CrLf & ControlChars.CrLf)
            End If
            Return result
        End Function

        Public Function Update(ByRef databaseProvider As Services.SqlDatabaseProvider, ByRef obj As Object) As Boolean
            Dim result As Boolean = False
            If obj.GetType Is GetType(AerotermiManager) Then
                result = MyBase.UpdateRow(mAerotermo.IDAero, mAerotermo.GetData, databaseProvider)
            Else
                Console.WriteLine("ERROR- AerotermoManager.update: Non e' possibile aggiornare in db un singolo aerotermo al di fuori del AllAerotermiManager" & ControlChars.CrLf & ControlChars.CrLf)
            End If
            Return result
        End Function

        Public Function Delete(ByRef databaseProvider As Services.SqlDatabaseProvider, ByRef obj As Object) As Boolean
            Dim result As Boolean = False
            If obj.GetType Is GetType(AerotermiManager) Then
                result = DeleteRow(mAerotermo.IDAero, databaseProvider)
            Else
                Console.WriteLine("ERROR- AerotermoManager.delete: Non e' possibile eliminare dal db un singolo aerotermo al di fuori del AllAerotermiManager" & ControlChars.CrLf & ControlChars.CrLf)
            End If
            Return result
        End Function

        Public Function IsExisting(IDAero As Integer, ByRef databaseProvider As Services.SqlDatabaseProvider) As Boolean
            Return MyBase.RowExists(IDAero, databaseProvider)
        End Function


    End Class
End Namespace

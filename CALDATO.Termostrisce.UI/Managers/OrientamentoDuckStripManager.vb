' Reads the termostrisce orientation options from the OrientamentoTermostrisce table in ID order,
' filling each one through retrieveData with the requested language. Each option goes both into a
' cached list, exposed by the OrientamentoTermostriscie property, and into the BindingSource that
' is returned. The cache is emptied at the start of every load, so it holds only the results of
' the latest call.
Imports System.Windows.Forms
Imports CALDATO.Termostrisce.Common
Imports CALDATO.Termostrisce.UI.Classes

Imports System.Reflection


Imports CALDATO.Termostrisce.UI.Services

Namespace Managers


    ''' <summary>
    ''' Manager dedicato alla gestione delle opzioni di orientamento delle termostrisce
    ''' </summary>
    ''' <remarks></remarks>
    <System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> _
    Public Class OrientamentoDuckStripManager

        Private tableName As String
        ''' <summary>
        ''' Created at construction, so the property returns an empty list before any load; the
        ''' setter can replace it, including with Nothing.
        ''' </summary>
        Private mOrientamentoTermostriscie As List(Of OrientamentoTermostriscia) = New List(Of OrientamentoTermostriscia)


        Public Sub New()

            tableName = "OrientamentoTermostrisce"

        End Sub

        Public Property OrientamentoTermostriscie() As List(Of OrientamentoTermostriscia)
            Get
                Return mOrientamentoTermostriscie
            End Get
            Set(ByVal value As List(Of OrientamentoTermostriscia))
                mOrientamentoTermostriscie = value
            End Set
        End Property

        ''' <summary>
        ''' Legge dal database tutte le opzioni di orientamento
        ''' </summary>
        ''' <param name="databaseProvider"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function LoadOrientamentoTermostriscie(ByRef databaseProvider As SqlDatabaseProvider, ByVal lingua As String) As BindingSource
            Dim orientamenti As BindingSource = New BindingSource()
            Dim dt As DataTable
            Dim sqlQuery As String = "SELECT * FROM " & tableName & " ORDER BY ID;"

            ' Clearing happens before the query runs. If the provider returns no table, the cache
            ' stays empty and the method returns Nothing.
            mOrientamentoTermostriscie.Clear()

            Try
                dt = databaseProvider.GetDataTable(sqlQuery, Nothing)
                If Not dt Is Nothing Then
                    For Each row As DataRow In dt.Rows
                        Dim Orientamento As OrientamentoTermostriscia = New OrientamentoTermostriscia()

                        Orientamento.retrieveData(row, lingua)

                        mOrientamentoTermostriscie.Add(Orientamento)
                        orientamenti.Add(Orientamento)
                    Next
                Else
                    ' A missing table returns Nothing, while an empty table returns an empty
                    ' BindingSource.
                    orientamenti = Nothing
                End If
            Catch exc As Exception
                ' Options added before the exception remain in the cache even though the caller
                ' receives Nothing.
                orientamenti = Nothing
                dt = Nothing

                LogProvider.LogException(String.Format("{0}.{1} Table={2}", Me.GetType().Name, System.Reflection.MethodBase.GetCurrentMethod(), tableName), exc)

            End Try

            Return orientamenti
        End Function

    End Class

End Namespace

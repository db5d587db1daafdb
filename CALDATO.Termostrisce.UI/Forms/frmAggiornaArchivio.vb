' Imports semicolon-separated CSV files into an archive database, using one of three manager
' classes chosen by the menu item clicked. Each menu handler lets the user pick a single existing
' CSV file and reads its first line as the header. It keeps every later line that has the same
' number of fields, then passes the header and those rows as one array to the manager, together
' with the provider stored through the write-only property. That property must be assigned before
' any import runs, because each handler hands the stored provider to the manager as it is. The OK
' and Cancel handlers close the dialog with the matching result.
Option Strict Off
Option Explicit On

Imports CALDATO.Termostrisce.UI.Services
Imports CALDATO.Termostrisce.UI.Managers

Namespace Forms
Public Class frmAggiornaArchivio

    ''' <summary>
    ''' Shared by all three import handlers and passed to each manager call; it stays Nothing until
    ''' the property below is assigned.
    ''' </summary>
    Private _sqLiteDbManagerArchivio As SqlDatabaseProvider = Nothing

    ''' <summary>
    ''' Callers can only inject the provider; the form never exposes it back.
    ''' </summary>
    Public WriteOnly Property SQLiteDBManagerArchivio() As SqlDatabaseProvider
        Set(ByVal value As SqlDatabaseProvider)
            _sqLiteDbManagerArchivio = value
        End Set
    End Property

    Private Sub btnOK_Click(sender As Object, e As EventArgs)
        ' Assigning DialogResult on a modally shown form closes it and returns OK to the caller of
        ' ShowDialog.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        ' Closes the modal form and returns Cancel to the caller.
        DialogResult = DialogResult.Cancel
    End Sub
    
    Private Sub AggiornaDaFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiornaDaFileToolStripMenuItem.Click
        Dim sOpenFileDialog As New OpenFileDialog()
        sOpenFileDialog.DefaultExt = "csv"
        ' Built from DefaultExt, the filter reads "CSV files (*.csv)|*.csv", so only .csv files
        ' are listed.
        sOpenFileDialog.Filter = "CSV files (*.csv)|*." & sOpenFileDialog.DefaultExt
        sOpenFileDialog.CheckFileExists = True
        sOpenFileDialog.Multiselect = False

        ' The import runs only when the user confirms and a file name came back; with Multiselect
        ' off, only the first entry is used.
        If (sOpenFileDialog.ShowDialog() = DialogResult.OK AndAlso sOpenFileDialog.FileNames.Length > 0) Then
            Dim filename As String = sOpenFileDialog.FileNames(0)
            Try
                ' n stays 0 unless the manager is reached, so an empty file or one with no
                ' matching data rows still reports 0 imported models.
                Dim n As Integer = 0
                Using reader As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(filename)
                If Not IsNothing(reader) Then
                    'Leggo la prima riga del file che contiene l'elenco delle colonne
                    Dim s As String = reader.ReadLine()
                    ' ReadLine returns Nothing on an empty file, and Len of Nothing is 0, so
                    ' nothing is imported in that case.
                    If Len(s) > 0 Then
                        ' All double quotes are stripped before splitting, so a quoted field such
                        ' as "a;b" still yields two fields.
                        s = Replace(s, Chr(34), "")
                        Dim columns() As String = s.Split(";")
                        If (columns.GetLength(0) > 0) Then
                            'Leggo le righe successive a header che contengono i valori dei campi
                            Dim delimitedRows(0) As Object
                            delimitedRows(0) = columns
                            Dim line As String
                            Do
                                line = reader.ReadLine()
                                ' Blank lines are skipped; at end of file ReadLine gives Nothing,
                                ' which also fails this test and then ends the loop.
                                If Len(line) > 0 Then
                                    line = Replace(line, Chr(34), "")
                                    Dim rows() As String = line.Split(";")
                                    ' A row whose field count differs from the header is dropped
                                    ' without notice: with header "cod;desc;prezzo" (3 fields),
                                    ' the line "A1;Vite" (2 fields) is skipped.
                                    If rows.GetLength(0) = columns.GetLength(0) Then
                                        ' The array grows by one slot per accepted row, and the
                                        ' last slot receives the new row.
                                        ReDim Preserve delimitedRows(UBound(delimitedRows) + 1)
                                        delimitedRows(UBound(delimitedRows)) = rows
                                    End If
                                End If
                            Loop While Not line Is Nothing

                            ' UBound of 0 means only the header was stored, so the manager is
                            ' called only when at least one data row was accepted.
                            If UBound(delimitedRows) > 0 Then
                                Dim manager As New ArchivioProdottiManager()
                                ' The count shown to the user is whatever the manager returns.
                                n = manager.updateModelli(_sqLiteDbManagerArchivio, delimitedRows)
                            End If
                        End If
                    End If
                End If
                End Using
                ' Shown after the Using block has closed the file, including when no rows were
                ' imported.
                MessageBox.Show("Importazione del file selezionato terminata." & vbCrLf & "Sono stati importati " & n.ToString & " modelli", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Catch ex As Exception
                MessageBox.Show("Si è verificato un errore durante l'importazione del file selezionato", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same reading and filtering steps as the model import, but the rows go to the accessories
    ''' manager.
    ''' </summary>
    Private Sub AggiornaAccessoriDaFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiornaAccessoriDaFileToolStripMenuItem.Click
        Dim sOpenFileDialog As New OpenFileDialog()
        sOpenFileDialog.DefaultExt = "csv"
        sOpenFileDialog.Filter = "CSV files (*.csv)|*." & sOpenFileDialog.DefaultExt
        sOpenFileDialog.CheckFileExists = True
        sOpenFileDialog.Multiselect = False

        If (sOpenFileDialog.ShowDialog() = DialogResult.OK AndAlso sOpenFileDialog.FileNames.Length > 0) Then
            Dim filename As String = sOpenFileDialog.FileNames(0)
            Try
                Dim n As Integer = 0
                Using reader As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(filename)
                If Not IsNothing(reader) Then
                    'Leggo la prima riga del file che contiene l'elenco delle colonne
                    Dim s As String = reader.ReadLine()
                    If Len(s) > 0 Then
                        s = Replace(s, Chr(34), "")
                        Dim columns() As String = s.Split(";")
                        If (columns.GetLength(0) > 0) Then
                            'Leggo le righe successive a header che contengono i valori dei campi
                            Dim delimitedRows(0) As Object
                            delimitedRows(0) = columns
                            Dim line As String
                            Do
                                line = reader.ReadLine()
                                If Len(line) > 0 Then
                                    line = Replace(line, Chr(34), "")
                                    Dim rows() As String = line.Split(";")
                                    If rows.GetLength(0) = columns.GetLength(0) Then
                                        ReDim Preserve delimitedRows(UBound(delimitedRows) + 1)
                                        delimitedRows(UBound(delimitedRows)) = rows
                                    End If
                                End If
                            Loop While Not line Is Nothing

                            ' Skips the manager when the file held only a header.
                            If UBound(delimitedRows) > 0 Then
                                Dim manager As New ArchivioAccessoriManager()
                                ' The returned count becomes the number of accessories reported
                                ' below.
                                n = manager.updateAccessori(_sqLiteDbManagerArchivio, delimitedRows)
                            End If
                        End If
                    End If
                End If
                End Using
                ' Reports n accessories; n stays 0 when the manager was not called.
                MessageBox.Show("Importazione del file selezionato terminata." & vbCrLf & "Sono stati importati " & n.ToString & " accessori", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Catch ex As Exception
                MessageBox.Show("Si è verificato un errore durante l'importazione del file selezionato", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same reading and filtering steps as the other imports, feeding the accessory-product link
    ''' manager.
    ''' </summary>
    Private Sub AggiornaLinkAccessoriprodottiDaFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiornaLinkAccessoriprodottiDaFileToolStripMenuItem.Click
        Dim sOpenFileDialog As New OpenFileDialog()
        sOpenFileDialog.DefaultExt = "csv"
        sOpenFileDialog.Filter = "CSV files (*.csv)|*." & sOpenFileDialog.DefaultExt
        sOpenFileDialog.CheckFileExists = True
        sOpenFileDialog.Multiselect = False

        If (sOpenFileDialog.ShowDialog() = DialogResult.OK AndAlso sOpenFileDialog.FileNames.Length > 0) Then
            Dim filename As String = sOpenFileDialog.FileNames(0)
            Try
                Dim n As Integer = 0
                Using reader As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(filename)
                If Not IsNothing(reader) Then
                    'Leggo la prima riga del file che contiene l'elenco delle colonne
                    Dim s As String = reader.ReadLine()
                    If Len(s) > 0 Then
                        s = Replace(s, Chr(34), "")
                        Dim columns() As String = s.Split(";")
                        If (columns.GetLength(0) > 0) Then
                            'Leggo le righe successive a header che contengono i valori dei campi
                            Dim delimitedRows(0) As Object
                            delimitedRows(0) = columns
                            Dim line As String
                            Do
                                line = reader.ReadLine()
                                If Len(line) > 0 Then
                                    line = Replace(line, Chr(34), "")
                                    Dim rows() As String = line.Split(";")
                                    If rows.GetLength(0) = columns.GetLength(0) Then
                                        ReDim Preserve delimitedRows(UBound(delimitedRows) + 1)
                                        delimitedRows(UBound(delimitedRows)) = rows
                                    End If
                                End If
                            Loop While Not line Is Nothing

                            ' Requires at least one data row after the header before calling the
                            ' link manager.
                            If UBound(delimitedRows) > 0 Then
                                Dim manager As New ArchivioLinkAccProdManager()
                                ' The returned value is reported as the number of imported
                                ' elements.
                                n = manager.updateLinkAccProd(_sqLiteDbManagerArchivio, delimitedRows)
                            End If
                        End If
                    End If
                End If
                End Using
                MessageBox.Show("Importazione del file selezionato terminata." & vbCrLf & "Sono stati importati " & n.ToString & " elementi", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Catch ex As Exception
                ' Any failure while reading or updating links ends here with the same generic
                ' error message.
                MessageBox.Show("Si è verificato un errore durante l'importazione del file selezionato", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub


End Class
End Namespace

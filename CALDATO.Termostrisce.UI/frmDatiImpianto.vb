' Shows plant totals (power, flow, water content and head) read through the database provider
' given in SqLiteWork, which must be set before the form loads. On Load it sums power over the two
' terminal tables and scales it by 1000. It then counts Tratti rows to pick a source for the other
' three fields: the DatiGenerali row when any exist, otherwise sums over the terminal tables with
' head shown as zero. Each query method catches its own errors and returns 0, so a failed or empty
' query shows zero rather than raising.
Imports CALDATO.Termostrisce.UI.Services

Public Class frmDatiImpianto

    ''' <summary>
    ''' Set Database
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property SqLiteWork As SqlDatabaseProvider
        Set(value As SqlDatabaseProvider)
            ' The provider is only stored here, not opened or checked; it is first used when Load
            ' runs the queries.
            _SqLiteWork = value
        End Set
    End Property

    ''' <summary>
    ''' While this is Nothing, each query call throws inside its Try block, so every field ends up
    ''' showing 0.
    ''' </summary>
    Private _SqLiteWork As SqlDatabaseProvider = Nothing

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' On a form shown with ShowDialog, setting DialogResult closes it and returns Cancel to
        ' the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The power sum is divided by 1000 before display. For example, a combined sum of 2500 shows
    ''' as 2.5.
    ''' </summary>
    Private Sub frmDatiImpianto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'Potenza Totale
        txtPotTotale.TextD = GetPotenzaTot() / 1000

        ' With one or more tracts, flow, water content and head come from the plant-level
        ' DatiGenerali row. With none, flow and water content are summed from the terminal tables
        ' and head is fixed at 0.
        If GetNumTratti() > 0 Then
            'Portata Totale impianto
            txtPortTotale.TextD = GetPortataImpianto()

            'Contenuto H2O Totale impianto
            txtContH2OTotale.TextD = GetContH2OImpianto()

            'Prev Totale impianto
            txtPrevTotale.TextD = GetDpImpianto()

        Else

            'Portata Totale impianto
            txtPortTotale.TextD = GetPortataTot()

            'Contenuto H2O Totale impianto
            txtContH2OTotale.TextD = GetContH2OTot()

            'Prev Totale impianto
            txtPrevTotale.TextD = 0

        End If

    End Sub

    ''' <summary>
    ''' Numero di tatti 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetNumTratti() As Integer

        Dim NumTratti As Integer = 0

        Try

            Dim SQL As String

            SQL = "SELECT COUNT(IDTratto) AS NumTratti FROM Tratti"
            ' COUNT returns a single value even on an empty table. Any failure, including an unset
            ' provider, gives 0, which sends Load down the terminal-sum branch.
            NumTratti = CInt(_SqLiteWork.ExecuteScalar(SQL, Nothing))

        Catch ex As Exception
            NumTratti = 0
        End Try

        Return NumTratti

    End Function

    ''' <summary>
    ''' Potenza Totale di ogni terminale
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetPotenzaTot() As Double

        Dim ResaTot As Double = 0

        Try


            Dim SQL As String

            ' SUM over an empty table returns NULL, which reaches the row as DBNull.
            SQL = "SELECT SUM([ResaTot]) AS ResaTot FROM DatiTermostrisce"
            Dim tab As DataRow
            tab = _SqLiteWork.GetRowTable(SQL, Nothing)

            If Not tab Is Nothing Then

                Try
                    ResaTot += Convert.ToDouble(tab("ResaTot"))
                Catch ex0 As Exception
                End Try

            End If

            ' The alias is reused as ResaTot so that the column lookup below matches it.
            SQL = "SELECT SUM([Resa]) AS ResaTot FROM DatiUSP"
            Dim tab1 As DataRow
            tab1 = _SqLiteWork.GetRowTable(SQL, Nothing)

            If Not tab1 Is Nothing Then

                Try
                    ResaTot += Convert.ToDouble(tab1("ResaTot"))
                Catch ex0 As Exception
                End Try

            End If

        Catch ex As Exception
            ' This outer handler discards a partial sum: if the second query throws after the
            ' first added 1200, the result is 0.
            ResaTot = 0
        End Try

        Return ResaTot

    End Function


    ''' <summary>
    ''' Portata Totale di ogni terminale
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetPortataTot() As Double

        Dim PortTot As Double = 0

        Try

            Dim SQL As String

            SQL = "SELECT SUM ([PortataTot]) AS PortataTot FROM DatiTermostrisce"
            Dim tab As DataRow
            tab = _SqLiteWork.GetRowTable(SQL, Nothing)

            If Not tab Is Nothing Then

                Try
                    PortTot += Convert.ToDouble(tab("PortataTot"))
                Catch ex0 As Exception
                End Try

            End If

            ' Same pattern as the power sum: each table is converted in its own Try, so one NULL
            ' sum does not lose the other.
            SQL = "SELECT SUM ([Portata]) AS PortataTot FROM DatiUSP"
            Dim tab1 As DataRow
            tab1 = _SqLiteWork.GetRowTable(SQL, Nothing)

            If Not tab1 Is Nothing Then

                Try
                    PortTot += Convert.ToDouble(tab1("PortataTot"))
                Catch ex0 As Exception
                End Try

            End If


        Catch ex As Exception
            PortTot = 0
        End Try

        Return PortTot

    End Function

    ''' <summary>
    ''' Contenuto Acqua Totale di ogni terminale
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetContH2OTot() As Double
        Dim CH2OTot As Double = 0

        Try

            Dim SQL As String


            SQL = "SELECT SUM([ContH2O]) AS ContH2OTot FROM DatiTermostrisce"
            Dim tab As DataRow
            tab = _SqLiteWork.GetRowTable(SQL, Nothing)

            If Not tab Is Nothing Then

                Try
                    CH2OTot += Convert.ToDouble(tab("ContH2OTot"))
                Catch ex0 As Exception
                End Try

            End If


            ' The alias ContH2OTot must match the column name read below, or the lookup throws and
            ' this table adds 0.
            SQL = "SELECT SUM([ContenutoAcqua]) AS ContH2OTot FROM DatiUSP"
            Dim tab1 As DataRow
            tab1 = _SqLiteWork.GetRowTable(SQL, Nothing)

            If Not tab1 Is Nothing Then

                Try
                    CH2OTot += Convert.ToDouble(tab1("ContH2OTot"))
                Catch ex0 As Exception
                End Try

            End If

        Catch ex As Exception
            CH2OTot = 0
        End Try

        Return CH2OTot

    End Function

    ''' <summary>
    ''' Portata Impianto
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetPortataImpianto() As Double
        Dim PortTot As Double = 0

        Try


            Dim SQL As String

            ' Only the single row returned by GetRowTable is read, so the value is that row's pump
            ' flow, not a sum.
            SQL = "SELECT (PortataPompa) AS PortataTot FROM DatiGenerali"
            Dim tab As DataRow
            tab = _SqLiteWork.GetRowTable(SQL, Nothing)

            If Not tab Is Nothing Then

                Try
                    PortTot += Convert.ToDouble(tab("PortataTot"))
                Catch ex0 As Exception
                End Try

            End If



        Catch ex As Exception
            PortTot = 0
        End Try

        Return PortTot

    End Function


    ''' <summary>
    ''' Contenuto acqua impianto
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetContH2OImpianto() As Double
        Dim CH2OTot As Double = 0

        Try

            Dim SQL As String


            SQL = "SELECT (ContH2OTot) AS ContH2OTot FROM DatiGenerali"
            Dim tab As DataRow
            tab = _SqLiteWork.GetRowTable(SQL, Nothing)

            If Not tab Is Nothing Then

                Try
                    CH2OTot += Convert.ToDouble(tab("ContH2OTot"))
                Catch ex0 As Exception
                End Try

            End If

        Catch ex As Exception
            CH2OTot = 0
        End Try

        Return CH2OTot

    End Function

    ''' <summary>
    ''' Prevalenze dell'impianto
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetDpImpianto() As Double
        Dim DpTot As Double = 0

        Try


            Dim SQL As String


            ' In SQL, NULL plus a number is NULL. If either head is missing, the conversion fails
            ' and the result is 0. Example: 3.5 and 2.0 give 5.5.
            SQL = "SELECT ([PrevalenzaPompa_A] + [PrevalenzaPompa_R]) AS DpTot FROM DatiGenerali"
            Dim tab As DataRow
            tab = _SqLiteWork.GetRowTable(SQL, Nothing)

            If Not tab Is Nothing Then

                Try
                    DpTot += Convert.ToDouble(tab("DpTot"))
                Catch ex0 As Exception
                End Try

            End If


        Catch ex As Exception
            DpTot = 0
        End Try

        Return DpTot

    End Function


End Class

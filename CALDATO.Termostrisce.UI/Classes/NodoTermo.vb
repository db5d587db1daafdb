' Defines a terminal node whose calculation data come from the first LunghezzaStriscie row for
' mIDTerminale, and whose pressure drops depend on the attachment position. LoadCalcData must run
' first, since it fills the number, flow, drop, output, water content and mPosAttacchi that the
' drop methods read. GetDPTerminale delegates to GetDPCollegamenti. On supply networks with the
' eBAbbinati, eBSerire or eDSerie positions, GetDPCollegamenti asks the parent Impianto for the
' connection drop. GetDPValle then adjusts the base downstream drop by network type.
Imports System.Data.SQLite
Imports CALDATO.Termostrisce.UI.Modules.SbConstants

Namespace Classes

    <System.Reflection.Obfuscation(exclude:=True, ApplyToMembers:=True)>
    Public Class NodoTermo
		Inherits NodoTerminale

		''' <summary>
		''' Defaults to eDStessoLato until LoadCalcData or Clone sets it; that value takes the plain
		''' DPCalc path in GetDPCollegamenti.
		''' </summary>
		Private mPosAttacchi As eTipoPosAttTermostriscia = eTipoPosAttTermostriscia.eDStessoLato

		Public Sub New(ParentRete As Rete)
			MyBase.New(ParentRete)
		End Sub

		Sub New(ParentRete As Rete, ByVal id As Integer)
			MyBase.New(ParentRete, id)
		End Sub

		Public Property PosAttacchi() As eTipoPosAttTermostriscia
			Get
				Return mPosAttacchi
			End Get
			Set(value As eTipoPosAttTermostriscia)
				mPosAttacchi = value
			End Set
		End Property

        ''' ----------------------------------------------------------------------------------------------------
        ''' <summary>
        ''' copio i dati mancanti dall'elemento srcNodo
        ''' </summary>
        ''' ----------------------------------------------------------------------------------------------------
        Public Overrides Sub Clone(srcNodo As Nodo)

            MyBase.Clone(srcNodo)

            ' If srcNodo is not a NodoTermo, the cast throws and the exception is swallowed, so
            ' mPosAttacchi keeps its value while the base data copied above remain.
            Try
                With CType(srcNodo, NodoTermo)
                    mPosAttacchi = .PosAttacchi
                End With
            Catch ex As Exception
            End Try
        End Sub

        Public Overrides Function LoadCalcData(databaseProvider As Services.SqlDatabaseProvider) As Boolean
            Dim result As Boolean
            Dim strSql As String
            Dim rs As DataTable

            result = False

            strSql = "SELECT * FROM LunghezzaStriscie WHERE (IDLinea = " & mIDTerminale.ToString() & ")"
            rs = databaseProvider.GetDataTable(strSql, Nothing)
            ' With a null table or no row, the method returns False and leaves all fields
            ' unchanged. A failing conversion returns False and blanks mNumTerminale, but fields
            ' assigned before the failure keep their new values.
            If (Not rs Is Nothing) AndAlso (rs.Rows.Count > 0) Then
                Try
                    mNumTerminale = CStr(rs.Rows.Item(0)("Numero"))
                    mPortataCalc = CDbl(rs.Rows.Item(0)("PortataStriscia"))
                    mDPCalc = CDbl(rs.Rows.Item(0)("DPStriscia"))
                    mResaCalc = CDbl(rs.Rows.Item(0)("ResaStriscia"))
                    mPosAttacchi = CType(CInt(rs.Rows.Item(0)("TipoAndataRitorno")), eTipoPosAttTermostriscia)
                    mContH2O = CDbl(rs.Rows.Item(0)("ContH2OStriscia"))
                    result = True
                Catch ex As Exception
                    result = False
                    mNumTerminale = ""
                End Try
            End If

            Return result

        End Function

        Public Overrides Function GetDPTerminale() As Double
            Return GetDPCollegamenti()
        End Function

        Public Overrides Function GetDPValle() As Double
            Dim result As Double

            result = MyBase.GetDPValle()
            If mTipoRete = eTipoRete.eAndata Then
                ' Example on a supply network with eDSerie: base 10, connection drop 3 and DPCalc
                ' 2 give 10 + 3 - 2 = 11. Other positions keep the base value of 10, and return
                ' networks subtract DPCalc, giving 8.
                If (mPosAttacchi = eTipoPosAttTermostriscia.eBAbbinati) Or (mPosAttacchi = eTipoPosAttTermostriscia.eBSerire) Or (mPosAttacchi = eTipoPosAttTermostriscia.eDSerie) Then
                    result = result + GetDPCollegamenti() - DPCalc
                Else
                    'do nothing
                End If
            ElseIf mTipoRete = eTipoRete.eRitorno Then
                result = result - DPCalc
            Else
                'do nothing
            End If

            Return result

        End Function


        Public Overrides Function GetDPCollegamenti() As Double
            Dim result As Double

            If mTipoRete = eTipoRete.eAndata Then
                If (mPosAttacchi = eTipoPosAttTermostriscia.eBAbbinati) Or (mPosAttacchi = eTipoPosAttTermostriscia.eBSerire) Or (mPosAttacchi = eTipoPosAttTermostriscia.eDSerie) Then
                    If (mParentRete Is Nothing) OrElse (mParentRete.ParentImpianto Is Nothing) Then
                        ' Leaving here returns the Double default of 0 when there is no parent
                        ' network or Impianto.
                        Exit Function
                    Else
                        result = mParentRete.ParentImpianto.GetDPCollegamenti(mPosAttacchi, mNumTerminale)
                    End If
                Else
                    result = DPCalc
                End If
            ElseIf mTipoRete = eTipoRete.eRitorno Then
                ' Return networks contribute no connection drop, so GetDPTerminale is also 0
                ' there.
                result = 0D
            Else
                result = DPCalc
            End If

            Return result

        End Function

    End Class

End Namespace

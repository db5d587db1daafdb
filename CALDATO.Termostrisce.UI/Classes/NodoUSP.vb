' Defines a terminal node whose calculation data come from the first DatiUSP row whose IDAero
' matches mIDTerminale. LoadCalcData must succeed before the drop methods are useful, since they
' read the loaded DPCalc. On return networks the node drop becomes 0 and the downstream drop loses
' DPCalc.
Imports CALDATO.Termostrisce.UI.Modules.SbConstants

Namespace Classes

    <System.Reflection.Obfuscation(exclude:=True, ApplyToMembers:=True)>
    Public Class NodoUSP
        Inherits NodoTerminale

        Public Sub New(ParentRete As Rete)
			MyBase.New(ParentRete)
		End Sub

		Sub New(ParentRete As Rete, ByVal id As Integer)
			MyBase.New(ParentRete, id)
		End Sub

		Public Overrides Function LoadCalcData(databaseProvider As Services.SqlDatabaseProvider) As Boolean
			Dim result As Boolean
			Dim strSql As String
			Dim rs As DataTable

			result = False
			strSql = "SELECT * FROM DatiUSP WHERE (IDAero = " & mIDTerminale.ToString() & ")"
			rs = databaseProvider.GetDataTable(strSql, Nothing)
			' Without a row nothing changes and False is returned. A conversion failure also
			' returns False and clears mNumTerminale, while fields already assigned keep their
			' values.
			If (Not rs Is Nothing) AndAlso (rs.Rows.Count > 0) Then
				Try
                    mNumTerminale = CStr(rs.Rows.Item(0)("Numero"))
                    mPortataCalc = CDbl(rs.Rows.Item(0)("Portata"))
                    mDPCalc = CDbl(rs.Rows.Item(0)("DP"))
                    mResaCalc = CDbl(rs.Rows.Item(0)("Resa"))
                    mContH2O = CDbl(rs.Rows.Item(0)("ContenutoAcqua"))
                    result = True
				Catch ex As Exception
					result = False
					mNumTerminale = ""
				End Try
			End If

			Return result

        End Function


        Public Overrides Function GetDPTerminale() As Double
            Dim result As Double

            result = DPCalc

            If mTipoRete = eTipoRete.eRitorno Then
                result = 0D
            End If

            Return result

        End Function

        Public Overrides Function GetDPValle() As Double
            Dim result As Double

            result = MyBase.GetDPValle()
            ' Example: a base downstream drop of 10 and DPCalc of 4 give 6 on a return network;
            ' supply and other networks keep 10.
            If mTipoRete = eTipoRete.eRitorno Then
                result = result - DPCalc
            End If
            Return result

        End Function


    End Class

End Namespace

Imports System.ComponentModel
Imports CALDATO.Termostrisce.Models
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports CALDATO.Termostrisce.Services
Imports System.Security.Claims
Imports System.Data.Entity.Core.Metadata.Edm
Imports CALDATO.Termostrisce.Common

Namespace Classes

    Partial Public Class ReportBuilder

#Region "REPORT ESPORTAZIONE"

#End Region

#Region "REPORT MODIFICHE"

#Region "REPORT BILANCI"

#End Region

#Region "Methods **Complex destrisce**"

#Region "Straight termostriscia db to locale model"


#End Region

#End Region

#End Region

#Region "Methods **Complex**"

        ''' <summary>
        ''' Compute total resa striscia by id term
        ''' </summary>
        ''' <param name="id"></param>
        ''' <returns></returns>
        Private Function ComputeTotalResa(ByVal id As Integer) As Double
            Try

                Return (From t1 In _termostrisceProvider.db.LunghezzaTermostrisce
                        Where t1.IDCalc = id
                        Select t1.ResaStriscia).Sum()
            Catch ex As Exception
                    LogProvider.LogException($"{Me.[GetType]().Name}.{System.Reflection.MethodBase.GetCurrentMethod()} ", ex)
            End Try
            ' Callers get 0.0 both for a real zero total and for a logged query failure.
            Return 0.0
        End Function

        ''' <summary>
        ''' Compute resa linear by zona by id term
        ''' </summary>
        ''' <param name="id"></param>
        ''' <returns></returns>
        Private Function ComputeResaLinZona(ByVal id As Integer) As Double
            Try

                Dim resaL = From t1 In _termostrisceProvider.db.DatiTermostrisce
                            Where t1.ID = id
                            Select t1.ResaLin

                ' When several rows match, only the first one's linear output is returned. With no
                ' match, 0.0 is returned below.
                If resaL.Any Then Return resaL.First

            Catch ex As Exception
                    LogProvider.LogException($"{Me.[GetType]().Name}.{System.Reflection.MethodBase.GetCurrentMethod()} ", ex)
            End Try
            Return 0.0
        End Function

        ''' <summary>
        ''' Compute resa by id term resa by the zona in the term
        ''' </summary>
        ''' <param name="id"></param>
        ''' <returns></returns>
        Private Function ComputeResaZonaByTermostriscia(ByVal id As Integer, ByVal zona As Integer) As Double
            Try


                ' Rows are grouped by calculation, zone and output value, so rows repeating the
                ' same zone and output count once. For example, for zone 1, (zone 1, 50),
                ' (zone 1, 50) and (zone 2, 30) sum to 50, not 100.
                Return (From t1 In _termostrisceProvider.db.LunghezzaTermostrisce
                        Where t1.IDCalc = id AndAlso t1.IDSZona = zona
                        Group By t1.IDCalc, t1.IDSZona, t1.ResaStriscia Into g = Group
                        Select ResaStriscia).Sum()
            Catch ex As Exception
                    LogProvider.LogException($"{Me.[GetType]().Name}.{System.Reflection.MethodBase.GetCurrentMethod()} ", ex)
            End Try
            Return 0.0
        End Function

        ''' <summary>
        ''' Compute resa by id term resa by the zona in the term
        ''' </summary>
        ''' <param name="id"></param>
        ''' <returns></returns>
        Private Function ComputeResaLinZonaByTermostriscia(ByVal id As Integer, ByVal zona As Integer) As Double
            Try


                ' Each distinct zone, output and length group gives one output per metre, and
                ' these are averaged without weighting by length. For example, 100 over 2 m gives
                ' 50 and 60 over 3 m gives 20, so the result is 35.
                Return (From t1 In _termostrisceProvider.db.LunghezzaTermostrisce
                        Where t1.IDCalc = id AndAlso t1.IDSZona = zona
                        Group By t1.IDCalc, t1.IDSZona, t1.ResaStriscia, t1.LunghezzaReale Into g = Group
                        Select ResaStriscia / LunghezzaReale).Average() 'per ora faccio la media
            Catch ex As Exception
                    LogProvider.LogException($"{Me.[GetType]().Name}.{System.Reflection.MethodBase.GetCurrentMethod()} ", ex)
            End Try
            Return 0.0
        End Function

#End Region

    End Class
End Namespace

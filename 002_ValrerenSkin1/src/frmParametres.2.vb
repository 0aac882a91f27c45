Imports Valreren.Kernel

Imports System.Drawing
Imports Valreren.Report
Imports Valreren.Report.AgCollectReq.ReqCreateOn


Partial Public Class frmParametres
    Inherits modTooltipAide

#Region "Evènements Public"

#End Region

#Region "Méthodes evenementielles"

    Private Sub frmParametres_agParametresModifies()
     
    End Sub
#End Region
End Class

Imports Valreren.Kernel

Imports System.Drawing
Imports Valreren.Report


Partial Public Class frmParametres
    Inherits modTooltipAide

#Region "Evènements Public"

#End Region

#Region "Méthodes evenementielles"

    Private Sub frmParametres_agParametresModifies()
     
    End Sub
#End Region
End Class

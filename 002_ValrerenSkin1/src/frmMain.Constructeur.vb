' Builds the main form through the designer's InitializeComponent and frees the designer's
' component container when the form is disposed.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Valreren.Report
Imports Valreren.Kernel
Imports System.Drawing
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private m_SauvegardeProposee As Boolean = False
    Private m_PasDeReaffichageDuMenu As Boolean = False

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only a Dispose call with disposing True frees the container; the Nothing check covers a
        ' form with no designer components.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region


End Class

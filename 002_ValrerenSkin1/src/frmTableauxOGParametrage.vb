' Declares the controls of a Windows Forms class as WithEvents fields: one group box, ten pairs of
' ctrlSaisie inputs, ten labels and one button. Because the fields are WithEvents, methods with
' Handles clauses receive their events, and assigning a new control to a field moves those
' handlers to it.
Imports Valreren.Kernel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTableauxOGParametrage
    Inherits modTooltipAide

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets any code in the same assembly read or replace these controls directly.
    ''' </summary>
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Inputs come in cLIB and cCTP pairs that share a suffix, as cLIB0 and cCTP0 do here.
    ''' </summary>
    Friend WithEvents cLIB0 As ctrlSaisie
    Friend WithEvents cCTP0 As ctrlSaisie
    Friend WithEvents Label24 As Windows.Forms.Label
    Friend WithEvents cLIB9_F_R As ctrlSaisie
    Friend WithEvents cCTP9_F_R As ctrlSaisie
    Friend WithEvents Label23 As Windows.Forms.Label
    Friend WithEvents cLIB9_F_A As ctrlSaisie
    Friend WithEvents cCTP9_F_A As ctrlSaisie
    Friend WithEvents Label22 As Windows.Forms.Label
    Friend WithEvents cLIB9_A As ctrlSaisie
    Friend WithEvents cCTP9_A As ctrlSaisie
    Friend WithEvents Label21 As Windows.Forms.Label
    Friend WithEvents cLIB7 As ctrlSaisie
    Friend WithEvents cCTP7 As ctrlSaisie
    Friend WithEvents Label20 As Windows.Forms.Label
    Friend WithEvents cLIB6 As ctrlSaisie
    Friend WithEvents cCTP6 As ctrlSaisie
    Friend WithEvents Label19 As Windows.Forms.Label
    Friend WithEvents cLIB4 As ctrlSaisie
    Friend WithEvents cCTP4 As ctrlSaisie
    Friend WithEvents Label18 As Windows.Forms.Label
    Friend WithEvents cLIB3 As ctrlSaisie
    Friend WithEvents cCTP3 As ctrlSaisie
    Friend WithEvents Label17 As Windows.Forms.Label
    Friend WithEvents cLIB2 As ctrlSaisie
    Friend WithEvents cCTP2 As ctrlSaisie
    Friend WithEvents Label16 As Windows.Forms.Label
    Friend WithEvents cLIB1 As ctrlSaisie
    Friend WithEvents cCTP1 As ctrlSaisie
    Friend WithEvents Label15 As Windows.Forms.Label
    ''' <summary>
    ''' A Handles clause on this button's events compiles only while the field stays declared
    ''' WithEvents.
    ''' </summary>
    Friend WithEvents btnParamDefautBalance As Windows.Forms.Button

End Class

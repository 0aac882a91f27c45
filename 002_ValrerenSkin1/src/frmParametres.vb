' Designer-generated half of a partial form class that inherits modTooltipAide. It declares the
' child controls as Friend WithEvents fields, which lets handler methods elsewhere in the class
' attach to their events through Handles clauses. It also declares a private string field and a
' parameterless public event that other objects can subscribe to.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmParametres
    Inherits modTooltipAide

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields moves any Handles-bound
    ''' handlers from the old instance to the new one, and Nothing detaches them.
    ''' </summary>
    Friend WithEvents lACT As Label
    Friend WithEvents cTIE As ctrlListe
    Friend WithEvents lTIE As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents rbCOEN As myRadioButton
    Friend WithEvents rbCOEO As myRadioButton
    Friend WithEvents Label15 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents rbREFN As myRadioButton
    Friend WithEvents rbREFO As myRadioButton
    Friend WithEvents Label14 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents rbAUTN As myRadioButton
    Friend WithEvents rbAUTO As myRadioButton
    Friend WithEvents Label16 As Label
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents cbTEXTBO As CheckBox
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents pnlFISImaj As GroupBox
    Friend WithEvents cbFISImaj As CheckBox
    Friend WithEvents btnFISimaj As Button
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents visulogex As Button
    Friend WithEvents visulog As Button
    Friend WithEvents visumajbd As Button
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents cbLASTMENU As CheckBox
    Friend WithEvents cbAME As CheckBox
    Friend WithEvents GroupBox13 As GroupBox
    ''' <summary>
    ''' All four of these fields share the ctrlCpteTres type.
    ''' </summary>
    Friend WithEvents CtrlCpteTres4 As ctrlCpteTres
    Friend WithEvents CtrlCpteTres3 As ctrlCpteTres
    Friend WithEvents CtrlCpteTres2 As ctrlCpteTres
    Friend WithEvents CtrlCpteTres1 As ctrlCpteTres
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents eddif As CheckBox
    Friend WithEvents edtp As CheckBox
    Friend WithEvents edcb As CheckBox
    Friend WithEvents edchq As CheckBox
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents Button1 As Button
    Friend WithEvents GroupBox14 As GroupBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    ''' <summary>
    ''' Dim at class level makes this a Private field. It holds Nothing until some code assigns it.
    ''' </summary>
    Dim m_imagefond As String

    ''' <summary>
    ''' The event passes no arguments, so handlers must read whatever state they need from the form
    ''' itself. RaiseEvent with no subscribers does nothing.
    ''' </summary>
    Public Event agParametresModifies()
End Class

' Declares the dialog form's controls and the state that a caller reads or sets around it. The
' constructor builds the controls, and Dispose releases them. The controls are labels, text boxes,
' combo boxes, radio buttons and tab pages. They are grouped by name into insect, closed and CF
' sets, and some carry generic numbered names. mSettings and mKeepGraphs are public, so the code
' that opens the dialog can hand values in and read them back after it closes.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ControlDlg
    Inherits System.Windows.Forms.Form

    ' Windows Form Designer generated code

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that Handles clauses can bind to it. Assigning a new
    ''' instance to one of these fields moves those handlers to the new control. Setting it to
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents rbCommentYes As System.Windows.Forms.RadioButton
    Friend WithEvents tpInsectChamber As System.Windows.Forms.TabPage
    Friend WithEvents tbCommentInsect As System.Windows.Forms.TextBox
    Friend WithEvents rbCommentNoInsect As System.Windows.Forms.RadioButton
    Friend WithEvents rbCommentYesInsect As System.Windows.Forms.RadioButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cbCO2Insect As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblCO2UnitsInsect As System.Windows.Forms.Label
    Friend WithEvents tbCO2Insect As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cbH2OInsect As System.Windows.Forms.ComboBox
    Friend WithEvents lblH2OUnitsInsect As System.Windows.Forms.Label
    Friend WithEvents tbH2OInsect As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Any Handles clause or designer statement that uses one of these generic names breaks if the
    ''' field is renamed, so rename them everywhere at once.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tbCuvFlowInsect As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents tbInsectWeight As System.Windows.Forms.TextBox
    Friend WithEvents tbAnFlowInsect As System.Windows.Forms.TextBox
    Friend WithEvents tbCommentClosed As System.Windows.Forms.TextBox
    Friend WithEvents rbCommentNoClosed As System.Windows.Forms.RadioButton
    Friend WithEvents rbCommentYesClosed As System.Windows.Forms.RadioButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents tbNumInsect As System.Windows.Forms.TextBox
    Friend WithEvents tpCF As System.Windows.Forms.TabPage
    Friend WithEvents tbCommentCF As System.Windows.Forms.TextBox
    Friend WithEvents rbCommentNoCF As System.Windows.Forms.RadioButton
    Friend WithEvents rbCommentYesCF As System.Windows.Forms.RadioButton
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label

    ''' <summary>
    ''' Starts as a blank set, so the TextChanged handlers that InitializeComponent raises have one
    ''' to mark; the caller assigns the real one before showing the dialog.
    ''' </summary>
    Public mSettings As CirasLcsSettings = New CirasLcsSettings
    ''' <summary>
    ''' Starts as True, so a caller that never assigns it gets True.
    ''' </summary>
    Public mKeepGraphs As Boolean = True

    ''' <summary>
    ''' VB runs field initializers before the constructor body. That order is why mSettings already
    ''' holds an instance when InitializeComponent starts. Moving the initialization of mSettings
    ''' into this body after InitializeComponent would leave it Nothing while the designer sets
    ''' control values.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The debugger steps over this method rather than into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, where other managed objects
        ' must not be touched. components can also be Nothing if no container was ever created, so
        ' both checks guard the call.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always called, whatever the value of disposing, so the base Form releases its window
        ' handle and disposes its child controls. Skipping it would leak them.
        MyBase.Dispose(disposing)
    End Sub
End Class

' Declares a dialog form for tab settings. It holds text boxes for collar volume, time and CO2
' steps, surface temperature and cuvette flow, along with paired radio buttons, a combo box,
' labels and panels. It also keeps a settings object, two untyped lists and a loading flag. Its
' constructor builds the controls, and its Dispose override releases the component container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TabSettingsDlg
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events, and Friend scope exposes
    ''' them across the assembly.
    ''' </summary>
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbCollarVolume As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbDeltaTime As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeMax As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbDeltaCO2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCO2Max As System.Windows.Forms.Label
    Friend WithEvents lblFCO2orAR As System.Windows.Forms.Label
    Friend WithEvents rbFCO2one As System.Windows.Forms.RadioButton
    Friend WithEvents rbFCO2zero As System.Windows.Forms.RadioButton
    Friend WithEvents rbSoilUnitone As System.Windows.Forms.RadioButton
    Friend WithEvents rbSoilUnitzero As System.Windows.Forms.RadioButton
    Friend WithEvents lblSoilorE As System.Windows.Forms.Label
    Friend WithEvents lblSurTempUnits As System.Windows.Forms.Label
    Friend WithEvents tbSurfaceTemperature As System.Windows.Forms.TextBox
    Friend WithEvents lblSurfaceTemp As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbTpControlType As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbCuvFlow As System.Windows.Forms.TextBox
    Friend WithEvents lblFlowUnits As System.Windows.Forms.Label
    Friend WithEvents lblCuvFlow As System.Windows.Forms.Label

    Private mSettings As CirasLcsSettings
    Private mSetInfoList As ArrayList
    Private mPlcInfoList As ArrayList

    ''' <summary>
    ''' The field initialiser sets this to False before the constructor body runs.
    ''' </summary>
    Private mSetupLoading As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, or those fields remain
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'FORM OVERRIDES DISPOSE TO CLEAN UP COMPONENT LIST.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call (disposing True), and only when
        ' the container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's own resources are always freed.
        MyBase.Dispose(disposing)
    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form
    Private components As System.ComponentModel.IContainer
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.TimerEvent = New System.Windows.Forms.Timer(Me.components)
    End Sub
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents TimerEvent As System.Windows.Forms.Timer
    Friend WithEvents LblStatusBar1 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label9, Label25, Label26, Label27, Label40, Label52, Label69, Label75, Label159, Label177, Label235, Label236, Label237 As System.Windows.Forms.Label
    Friend WithEvents Label385, Label386, Label387, Label388, Label389, Label390, Label391, Label392, Label394, Label395, Label399, Label405 As System.Windows.Forms.Label
    Friend WithEvents CO2rSetI, H2OrSetI, FlowCuvSetI, InsWtSet, InsWtVal As System.Windows.Forms.Label
End Class

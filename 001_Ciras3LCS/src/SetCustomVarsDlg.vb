' A dialog where the user picks, for each of twenty display slots laid out as four rows of five
' combo boxes, one entry from a matching global list. The constructor stores the settings object,
' and Load binds each combo box to its list. Load then copies the twenty stored indices from that
' settings object into a local array and selects them in the boxes. Each selection-change handler
' compares the box's index with that local copy and raises Modified, which retitles the form for
' CFM accessory ids. Key presses from the buttons and combo boxes all go through one routine,
' which closes the dialog with OK or Cancel or opens help.
Option Strict Off
Option Explicit On
Public Class SetCustomVarsDlg
    ''' <summary>
    ''' Baseline indices, 0 to 19, copied from the settings on load and never changed afterwards by
    ''' this class. Slot for box cbDisp r c is (r-1)*5 + (c-1), so cbDisp32 maps to 1*5 + 1 = 6...
    ''' rather 5 + 1 = 6 is row 2; for row 3 it is 2*5 + 1 = 11, matching the handler that compares
    ''' cbDisp32 with mCustomVarNI(11).
    ''' </summary>
    Public mCustomVarNI(19) As Integer ' Local settings controls


    Public mKeepGraphs As Boolean = True

    ''' <summary>
    ''' Backing field for Modified; it is only changed through the property setter.
    ''' </summary>
    Private mModified As Boolean
#Region "Public Properties"
    ''' <summary>
    ''' Set by the constructor and read by Load, so it must be non-null before the form is shown, or
    ''' the index copy in Load fails.
    ''' </summary>
    Public mGlobalSettings As CirasLcsSettings
    ''' <summary>
    ''' Setting True changes the title only when the accessory id is one of the listed CFM values;
    ''' for other ids it just records the flag. Setting False never touches the title, which is why
    ''' Load restores the title text itself.
    ''' </summary>
    Public Property Modified() As Boolean
        Get
            Modified = mModified
        End Get
        Set(ByVal Value As Boolean)
            mModified = Value
            If Value = True Then
                ' Reads the accessory id from the global persistent settings, not from the
                ' mGlobalSettings object passed to the constructor.
                Select Case Globals.gPersistantSettings.AccessoryId
                    ' Each CFM accessory
                    ' listed here also marks the title.
                    Case CirasLcsSettings.EAccId.eCFM, CirasLcsSettings.EAccId.ePLC318CFM, CirasLcsSettings.EAccId.ePLC318x25CFM, CirasLcsSettings.EAccId.ePLC37x25CFM, CirasLcsSettings.EAccId.ePLC3B18CFM, CirasLcsSettings.EAccId.ePLC3B18x25CFM, CirasLcsSettings.EAccId.ePLC3B7x25CFM, _
                    CirasLcsSettings.EAccId.e18CFM, _
                    CirasLcsSettings.EAccId.e18x25CFM, _
                    CirasLcsSettings.EAccId.e7x25CFM
                        Me.lblTitle.Text = "Set Custom Data Modified"
                End Select
            End If
        End Set
    End Property
#End Region


#Region "Form Load & Unload Methods Methods"
    '=======================================================================================================================================
    Public Sub New(ByVal aSettings As CirasLcsSettings)


        '=========================================================================================================================
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Only a reference is kept; Load reads the saved indices from it later.
        mGlobalSettings = aSettings

    End Sub 'New
    Private Sub SetCustomVarsDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
        '=========================================================================================================================
        ' The Form Load method configures all component internal to the form
        '
        cbDisp11.DataSource = gUVN_D1
        ' Each box gets its own global list, and items are shown by their ShortName property. The
        ' binding must happen before SelectedIndex is set below, because an index is only valid
        ' once the list is in place.
        cbDisp11.DisplayMember = "ShortName"
        cbDisp12.DataSource = gUVN_D2
        cbDisp12.DisplayMember = "ShortName"
        cbDisp13.DataSource = gUVN_D3
        cbDisp13.DisplayMember = "ShortName"
        cbDisp14.DataSource = gUVN_D4
        cbDisp14.DisplayMember = "ShortName"
        cbDisp15.DataSource = gUVN_D5
        cbDisp15.DisplayMember = "ShortName"
        cbDisp21.DataSource = gUVN_D6
        cbDisp21.DisplayMember = "ShortName"
        cbDisp22.DataSource = gUVN_D7
        cbDisp22.DisplayMember = "ShortName"
        cbDisp23.DataSource = gUVN_D8
        cbDisp23.DisplayMember = "ShortName"
        cbDisp24.DataSource = gUVN_D9
        cbDisp24.DisplayMember = "ShortName"
        cbDisp25.DataSource = gUVN_D10
        cbDisp25.DisplayMember = "ShortName"
        cbDisp31.DataSource = gUVN_D11
        cbDisp31.DisplayMember = "ShortName"
        cbDisp32.DataSource = gUVN_D12
        cbDisp32.DisplayMember = "ShortName"
        cbDisp33.DataSource = gUVN_D13
        cbDisp33.DisplayMember = "ShortName"
        cbDisp34.DataSource = gUVN_D14
        cbDisp34.DisplayMember = "ShortName"
        cbDisp35.DataSource = gUVN_D15
        cbDisp35.DisplayMember = "ShortName"
        cbDisp41.DataSource = gUVN_D16
        cbDisp41.DisplayMember = "ShortName"
        cbDisp42.DataSource = gUVN_D17
        cbDisp42.DisplayMember = "ShortName"
        cbDisp43.DataSource = gUVN_D18
        cbDisp43.DisplayMember = "ShortName"
        cbDisp44.DataSource = gUVN_D19
        cbDisp44.DisplayMember = "ShortName"
        cbDisp45.DataSource = gUVN_D20
        cbDisp45.DisplayMember = "ShortName"

        ' get the current settings
        ' Set the form fields from the local settings values
        mCustomVarNI(0) = mGlobalSettings.mCustomVarNI(0)
        ' The copy has to come before the SelectedIndex assignments. Setting SelectedIndex raises
        ' SelectedIndexChanged, and those handlers compare against this array; with the array
        ' still zeroed, any stored index other than 0 would look like a user change.
        mCustomVarNI(1) = mGlobalSettings.mCustomVarNI(1)
        mCustomVarNI(2) = mGlobalSettings.mCustomVarNI(2)
        mCustomVarNI(3) = mGlobalSettings.mCustomVarNI(3)
        mCustomVarNI(4) = mGlobalSettings.mCustomVarNI(4)
        mCustomVarNI(5) = mGlobalSettings.mCustomVarNI(5)
        mCustomVarNI(6) = mGlobalSettings.mCustomVarNI(6)
        mCustomVarNI(7) = mGlobalSettings.mCustomVarNI(7)
        mCustomVarNI(8) = mGlobalSettings.mCustomVarNI(8)
        mCustomVarNI(9) = mGlobalSettings.mCustomVarNI(9)
        mCustomVarNI(10) = mGlobalSettings.mCustomVarNI(10)
        mCustomVarNI(11) = mGlobalSettings.mCustomVarNI(11)
        mCustomVarNI(12) = mGlobalSettings.mCustomVarNI(12)
        mCustomVarNI(13) = mGlobalSettings.mCustomVarNI(13)
        mCustomVarNI(14) = mGlobalSettings.mCustomVarNI(14)
        mCustomVarNI(15) = mGlobalSettings.mCustomVarNI(15)
        mCustomVarNI(16) = mGlobalSettings.mCustomVarNI(16)
        mCustomVarNI(17) = mGlobalSettings.mCustomVarNI(17)
        mCustomVarNI(18) = mGlobalSettings.mCustomVarNI(18)
        mCustomVarNI(19) = mGlobalSettings.mCustomVarNI(19)


        ' Setting SelectedIndex to a value at or beyond the bound list's count raises
        ' ArgumentOutOfRangeException, and -1 clears the selection. Each stored index must
        ' therefore fit the length of its list.
        cbDisp11.SelectedIndex = mCustomVarNI(0)
        cbDisp12.SelectedIndex = mCustomVarNI(1)
        cbDisp13.SelectedIndex = mCustomVarNI(2)
        cbDisp14.SelectedIndex = mCustomVarNI(3)
        cbDisp15.SelectedIndex = mCustomVarNI(4)

        cbDisp21.SelectedIndex = mCustomVarNI(5)
        cbDisp22.SelectedIndex = mCustomVarNI(6)
        cbDisp23.SelectedIndex = mCustomVarNI(7)
        cbDisp24.SelectedIndex = mCustomVarNI(8)
        cbDisp25.SelectedIndex = mCustomVarNI(9)

        cbDisp31.SelectedIndex = mCustomVarNI(10)
        cbDisp32.SelectedIndex = mCustomVarNI(11)
        cbDisp33.SelectedIndex = mCustomVarNI(12)
        cbDisp34.SelectedIndex = mCustomVarNI(13)
        cbDisp35.SelectedIndex = mCustomVarNI(14)

        cbDisp41.SelectedIndex = mCustomVarNI(15)
        cbDisp42.SelectedIndex = mCustomVarNI(16)
        cbDisp43.SelectedIndex = mCustomVarNI(17)
        cbDisp44.SelectedIndex = mCustomVarNI(18)
        cbDisp45.SelectedIndex = mCustomVarNI(19)

        ' btn3 is hidden whenever the dialog opens, whatever the designer setting.
        btn3.Visible = False

        ' Binding a DataSource and assigning SelectedIndex both fire the change handlers, which
        ' may already have set Modified. For example, an empty list gives index -1, which differs
        ' from 0. Resetting here makes the dialog start unmodified.
        Modified = False

        ' Because setting Modified to False leaves the title alone, a title of "Set Custom Data
        ' Modified" set during loading is replaced here for the same CFM accessory ids.
        Select Case gPersistantSettings.AccessoryId
            Case CirasLcsSettings.EAccId.eCFM, CirasLcsSettings.EAccId.ePLC318CFM, CirasLcsSettings.EAccId.ePLC318x25CFM, CirasLcsSettings.EAccId.ePLC37x25CFM, CirasLcsSettings.EAccId.ePLC3B18CFM, CirasLcsSettings.EAccId.ePLC3B18x25CFM, CirasLcsSettings.EAccId.ePLC3B7x25CFM, _
            CirasLcsSettings.EAccId.e18CFM, _
            CirasLcsSettings.EAccId.e18x25CFM, _
            CirasLcsSettings.EAccId.e7x25CFM
                Me.lblTitle.Text = "Set Custom Data"
        End Select


        ' The main form's Button8 is hidden as this dialog loads.
        gMainForm.Button8.Visible = False


    End Sub


    ''' <summary>
    ''' Returns True for the keys it recognises (F1, F2, F3, F4, F8) and False for any other. The
    ''' callers in this class ignore the result. KeyData includes modifier flags, so Shift+F2 or
    ''' Ctrl+F1 matches no case and is treated as unhandled.
    ''' </summary>
    Private Function AllKeyDown(ByVal aKey As System.Windows.Forms.Keys) As Boolean

        Dim lNewKeyDown As Boolean

        lNewKeyDown = True

        Select Case aKey

            Case System.Windows.Forms.Keys.F2
                ' Assigning DialogResult on a modal form closes it, so F2 closes with OK only when
                ' validation passes. F1 below closes with Cancel without any check.
                If FormValidated Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Case System.Windows.Forms.Keys.F1
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Case System.Windows.Forms.Keys.F3    ' Help
            ' F3 and F4 are claimed as handled but do nothing; F8 is the key that opens help.
            Case System.Windows.Forms.Keys.F4
            Case System.Windows.Forms.Keys.F8
                ' The Using block disposes the help dialog once its modal ShowDialog call returns.
                Using lHelpDlg As New HelpDlg(HelpDlg.ETopics.eSetCustom)
                    lHelpDlg.ShowDialog()
                End Using

            Case Else
                lNewKeyDown = False

        End Select

        Return lNewKeyDown

    End Function


    ''' <summary>
    ''' Called only from the F2 path. As written it returns True on every call, because the locals
    ''' are assigned and never used. A check that sets the result to False here would keep the
    ''' dialog open on F2.
    ''' </summary>
    Private Function FormValidated() As Boolean
        '=========================================================================================================================
        ' This function is called when the form is unloaded prior to configeing
        ' If you place any code here, it is possible to block the exit from this screen
        '

        Dim lRequestedStartAge As Double
        Dim lNumIncrements As Integer


        FormValidated = True
        lNumIncrements = 0
        lRequestedStartAge = 0


    End Function

#End Region
#Region "Inter Control event handlers to force a call to the general function"
    '=======================================================================================================================================
    Private Sub btnOK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btn1.KeyDown, btn2.KeyDown, btn8.KeyDown
        '=======================================================================================================================================
        AllKeyDown(e.KeyData)
    End Sub

    ''' <summary>
    ''' Forwards every key except F3 to AllKeyDown. It has no Handles clause, so it runs only if it
    ''' is attached with AddHandler.
    ''' </summary>
    Private Sub XSpan_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        '=======================================================================================================================================
        If Not (e.KeyData = Keys.F3) Then AllKeyDown(e.KeyData)
    End Sub

    
    ''' <summary>
    ''' All twenty combo boxes share this handler, so the function keys work whichever box has
    ''' focus.
    ''' </summary>
    Private Sub cbSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbDisp11.KeyDown, cbDisp12.KeyDown, cbDisp13.KeyDown, cbDisp14.KeyDown, cbDisp15.KeyDown, _
        cbDisp21.KeyDown, cbDisp22.KeyDown, cbDisp23.KeyDown, cbDisp24.KeyDown, cbDisp25.KeyDown, _
        cbDisp31.KeyDown, cbDisp32.KeyDown, cbDisp33.KeyDown, cbDisp34.KeyDown, cbDisp35.KeyDown, _
        cbDisp41.KeyDown, cbDisp42.KeyDown, cbDisp43.KeyDown, cbDisp44.KeyDown, cbDisp45.KeyDown
        '=======================================================================================================================================
        AllKeyDown(e.KeyData)
    End Sub


#End Region

#Region "Display Selection Change Handlers"
    ''' <summary>
    ''' Every selection handler follows this pattern. It sets Modified only when the box differs
    ''' from its baseline slot and never sets it back to False. For example, with a baseline of 3,
    ''' picking 5 sets Modified; picking 3 again leaves it True.
    ''' </summary>
    Private Sub cbDisp11_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp11.SelectedIndexChanged
        If mCustomVarNI(0) <> Me.cbDisp11.SelectedIndex Then Modified = True
    End Sub
    Private Sub cbDisp12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp12.SelectedIndexChanged
        If mCustomVarNI(1) <> Me.cbDisp12.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp13_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp13.SelectedIndexChanged
        If mCustomVarNI(2) <> Me.cbDisp13.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp14_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp14.SelectedIndexChanged
        If mCustomVarNI(3) <> Me.cbDisp14.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp15_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp15.SelectedIndexChanged
        If mCustomVarNI(4) <> Me.cbDisp15.SelectedIndex Then Modified = True
    End Sub

    ''' <summary>
    ''' The second row starts at slot 5, so cbDisp21 compares with mCustomVarNI(5).
    ''' </summary>
    Private Sub cbDisp21_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp21.SelectedIndexChanged
        If mCustomVarNI(5) <> Me.cbDisp21.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp22_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp22.SelectedIndexChanged
        If mCustomVarNI(6) <> Me.cbDisp22.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp23_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp23.SelectedIndexChanged
        If mCustomVarNI(7) <> Me.cbDisp23.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp24_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp24.SelectedIndexChanged
        If mCustomVarNI(8) <> Me.cbDisp24.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp25_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp25.SelectedIndexChanged
        If mCustomVarNI(9) <> Me.cbDisp25.SelectedIndex Then Modified = True
    End Sub

    ''' <summary>
    ''' The third row starts at slot 10.
    ''' </summary>
    Private Sub cbDisp31_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp31.SelectedIndexChanged
        If mCustomVarNI(10) <> Me.cbDisp31.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp32_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp32.SelectedIndexChanged
        If mCustomVarNI(11) <> Me.cbDisp32.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp33_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp33.SelectedIndexChanged
        If mCustomVarNI(12) <> Me.cbDisp33.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp34_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp34.SelectedIndexChanged
        If mCustomVarNI(13) <> Me.cbDisp34.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp35_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp35.SelectedIndexChanged
        If mCustomVarNI(14) <> Me.cbDisp35.SelectedIndex Then Modified = True
    End Sub

    ''' <summary>
    ''' The fourth row starts at slot 15.
    ''' </summary>
    Private Sub cbDisp41_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp41.SelectedIndexChanged
        If mCustomVarNI(15) <> Me.cbDisp41.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp42_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp42.SelectedIndexChanged
        If mCustomVarNI(16) <> Me.cbDisp42.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp43_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp43.SelectedIndexChanged
        If mCustomVarNI(17) <> Me.cbDisp43.SelectedIndex Then Modified = True
    End Sub

    Private Sub cbDisp44_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp44.SelectedIndexChanged
        If mCustomVarNI(18) <> Me.cbDisp44.SelectedIndex Then Modified = True
    End Sub

    ''' <summary>
    ''' The last box, row 4 column 5, maps to slot 3*5 + 4 = 19, the final element of the array.
    ''' </summary>
    Private Sub cbDisp45_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDisp45.SelectedIndexChanged
        If mCustomVarNI(19) <> Me.cbDisp45.SelectedIndex Then Modified = True
    End Sub
#End Region

End Class

' Lets the user pick five user variables and set up three graphs, each with an X source, a Y
' source, a span box and X/Y min/max boxes. Load takes the variable indexes from mGlobalSettings
' and the graph objects that Clone returns, keeps them in this form's public fields, and pushes
' them into the controls. After that, the SelectedIndexChanged handlers write combo changes
' straight into those fields. Typed axis limits and spans are copied across only by FormValidated,
' when F2 is pressed. F2 closes with OK only if that check passes, F1 closes with Cancel, F5 asks
' before calling the main form's graph reset, and F8 opens help.
Imports Ciras3_LCS_Socket

Public Class UserVarsDlg

  ''' <summary>
  ''' One settings object per graph; Load replaces each with the object Clone returns, so the
  ''' instances created here are only seen by handlers that fire before that point.
  ''' </summary>
  Public mG1Data As New CirasUserVarGraphData
  Public mG2Data As New CirasUserVarGraphData
  Public mG3Data As New CirasUserVarGraphData

  ''' <summary>
  ''' Selected list position of each variable combo, elements 0 to 4 for cbVar1 to cbVar5; each
  ''' value must be a valid index into its gUVN_Y list because Load assigns it to SelectedIndex.
  ''' </summary>
  Public mUserVarNI(4) As Integer
  Public mGlobalSettings As CirasLcsSettings

  ''' <summary>
  ''' Stays True unless a graph's Y source changes to a non-zero entry or any graph's X source
  ''' changes; axis limit, span and variable edits leave it alone.
  ''' </summary>
  Public mKeepGraphs As Boolean = True

  ''' <summary>
  ''' Written only through the Modified property, so the title update in its setter is never
  ''' bypassed.
  ''' </summary>
  Private mModified As Boolean

  ''' <summary>
  ''' Setting True also retitles the dialog, but setting False leaves the title as it is, so code
  ''' that clears the flag must restore lblTitle itself, as Load does.
  ''' </summary>
  Public Property Modified() As Boolean
    Get
      Return mModified
    End Get
    Set(ByVal Value As Boolean)
      mModified = Value
      'Show user that some aspect of the graphs have been modified
      If Value = True Then
        lblTitle.Text = "Graph Set Modified"
      End If
    End Set
  End Property

  ''' <summary>
  ''' Only keeps a reference to the shared settings; nothing is read from it until Load, so the
  ''' controls stay empty until the form is shown.
  ''' </summary>
  Public Sub New(ByVal aSettings As CirasLcsSettings)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    mGlobalSettings = aSettings
    ' Add any initialization after the InitializeComponent() call'.
  End Sub

  ''' <summary>
  ''' Binds the lists, loads the stored selections, fills the boxes, replaces blank limits with
  ''' "Auto" and decides which controls are enabled. The order matters: DataSource must be bound
  ''' before SelectedIndex is set, and the stored values must be loaded before the SelectedIndex
  ''' assignments so that the handlers' inequality guards find nothing changed.
  ''' </summary>
  Private Sub UserVarsDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'Load the contents of each combobox using the numeric lists in Globals:
    cbVar1.DataSource = gUVN_Y1
    cbVar1.DisplayMember = "LongName"

    cbVar2.DataSource = gUVN_Y2
    cbVar2.DisplayMember = "LongName"

    cbVar3.DataSource = gUVN_Y3
    cbVar3.DisplayMember = "LongName"

    cbVar4.DataSource = gUVN_Y4
    cbVar4.DisplayMember = "LongName"

    cbVar5.DataSource = gUVN_Y5
    cbVar5.DisplayMember = "LongName"

    cbG1X.DataSource = gUVN_G1X
    cbG1X.DisplayMember = "LongName"

    cbG1Y.DataSource = gUVN_G1Y
    cbG1Y.DisplayMember = "LongName"

    cbG2X.DataSource = gUVN_G2X
    cbG2X.DisplayMember = "LongName"

    cbG2Y.DataSource = gUVN_G2Y
    cbG2Y.DisplayMember = "LongName"

    cbG3X.DataSource = gUVN_G3X
    cbG3X.DisplayMember = "LongName"

    cbG3Y.DataSource = gUVN_G3Y
    cbG3Y.DisplayMember = "LongName"

    ' Load user settings:
    mUserVarNI(0) = mGlobalSettings.mUserVarNI(0)
    mUserVarNI(1) = mGlobalSettings.mUserVarNI(1)
    mUserVarNI(2) = mGlobalSettings.mUserVarNI(2)
    mUserVarNI(3) = mGlobalSettings.mUserVarNI(3)
    mUserVarNI(4) = mGlobalSettings.mUserVarNI(4)

    'Graph data arrays (working copies of the saved settings):
    mG1Data = mGlobalSettings.mUserVarGD(0).Clone
    mG2Data = mGlobalSettings.mUserVarGD(1).Clone
    mG3Data = mGlobalSettings.mUserVarGD(2).Clone

    'Apply the settings (or defaults if no settings saved):
    cbVar1.SelectedIndex = mUserVarNI(0)
    cbVar2.SelectedIndex = mUserVarNI(1)
    cbVar3.SelectedIndex = mUserVarNI(2)
    cbVar4.SelectedIndex = mUserVarNI(3)
    cbVar5.SelectedIndex = mUserVarNI(4)

    'Initialize graphs from saved settings, or use defaults:
    cbG1X.SelectedIndex = mG1Data.XIndex
    cbG1Y.SelectedIndex = mG1Data.YIndex
    cbG2X.SelectedIndex = mG2Data.XIndex
    cbG2Y.SelectedIndex = mG2Data.YIndex
    cbG3X.SelectedIndex = mG3Data.XIndex
    cbG3Y.SelectedIndex = mG3Data.YIndex

    ' The span is kept in XSpanIndex and shown as text; FormValidated later re-parses it as a
    ' whole number of minutes.
    tbG1XSpan.Text = mG1Data.XSpanIndex
    tbG2XSpan.Text = mG2Data.XSpanIndex
    tbG3XSpan.Text = mG3Data.XSpanIndex

    ' Check that Ymin and Ymax are not blank (may have defined Y axis as "NONE"):
    If mG1Data.YMax = "" Then
      mG1Data.YMax = "Auto"
      Modified = True
    End If
    If mG1Data.YMin = "" Then
      mG1Data.YMin = "Auto"
      Modified = True
    End If
    If mG1Data.XMax = "" Then
      mG1Data.XMax = "Auto"
      Modified = True
    End If
    If mG1Data.XMin = "" Then
      mG1Data.XMin = "Auto"
      Modified = True
    End If

    ' Filling the boxes raises their TextChanged handlers, which set Modified; that flag is
    ' cleared again at the end of Load.
    tbG1YMax.Text = mG1Data.YMax
    tbG1YMin.Text = mG1Data.YMin
    tbG1XMax.Text = mG1Data.XMax
    tbG1XMin.Text = mG1Data.XMin

    ' Check that Ymin and Ymax are not blank (may have defined Y axis as "NONE"):
    If mG2Data.YMax = "" Then
      mG2Data.YMax = "Auto"
      Modified = True
    End If
    If mG2Data.YMin = "" Then
      mG2Data.YMin = "Auto"
      Modified = True
    End If
    If mG2Data.XMax = "" Then
      mG2Data.XMax = "Auto"
      Modified = True
    End If
    If mG2Data.XMin = "" Then
      mG2Data.XMin = "Auto"
      Modified = True
    End If

    tbG2YMax.Text = mG2Data.YMax
    tbG2YMin.Text = mG2Data.YMin
    tbG2XMax.Text = mG2Data.XMax
    tbG2XMin.Text = mG2Data.XMin

    ' Check that Ymin and Ymax are not blank (may have defined Y axis as "NONE"):
    If mG3Data.YMax = "" Then
      mG3Data.YMax = "Auto"
      Modified = True
    End If
    If mG3Data.YMin = "" Then
      mG3Data.YMin = "Auto"
      Modified = True
    End If
    If mG3Data.XMax = "" Then
      mG3Data.XMax = "Auto"
      Modified = True
    End If
    If mG3Data.XMin = "" Then
      mG3Data.XMin = "Auto"
      Modified = True
    End If

    tbG3YMax.Text = mG3Data.YMax
    tbG3YMin.Text = mG3Data.YMin
    tbG3XMax.Text = mG3Data.XMax
    tbG3XMin.Text = mG3Data.XMin

    ' A Y index of 0 means the graph is off, and every axis control of that graph except its Y
    ' combo is disabled. Otherwise an X index of 0 enables the span box, and any other X index
    ' enables the explicit X min and max boxes instead, the same rule the X and Y change handlers
    ' apply.
    If (mG1Data.YIndex = 0) Then
      tbG1YMax.Enabled = False
      tbG1YMin.Enabled = False
      cbG1X.Enabled = False
      tbG1XSpan.Enabled = False
      tbG1XMax.Enabled = False
      tbG1XMin.Enabled = False
    Else
      cbG1X.Enabled = True
      If mG1Data.XIndex = 0 Then
        tbG1XSpan.Enabled = True
        tbG1XMin.Enabled = False
        tbG1XMax.Enabled = False
      Else
        tbG1XSpan.Enabled = False
        tbG1XMin.Enabled = True
        tbG1XMax.Enabled = True
      End If
    End If

    If (mG2Data.YIndex = 0) Then
      tbG2YMax.Enabled = False
      tbG2YMin.Enabled = False
      tbG2XMin.Enabled = False
      cbG2X.Enabled = False
      tbG2XMax.Enabled = False
      tbG2XSpan.Enabled = False
    Else
      cbG2X.Enabled = True
      If mG2Data.XIndex = 0 Then
        tbG2XSpan.Enabled = True
        tbG2XMin.Enabled = False
        tbG2XMax.Enabled = False
      Else
        tbG2XSpan.Enabled = False
        tbG2XMin.Enabled = True
        tbG2XMax.Enabled = True
      End If
    End If

    If (mG3Data.YIndex = 0) Then
      tbG3YMax.Enabled = False
      tbG3YMin.Enabled = False
      cbG3X.Enabled = False
      tbG3XMax.Enabled = False
      tbG3XSpan.Enabled = False
      tbG3XMin.Enabled = False
    Else
      cbG3X.Enabled = True
      If mG3Data.XIndex = 0 Then
        tbG3XSpan.Enabled = True
        tbG3XMin.Enabled = False
        tbG3XMax.Enabled = False
      Else
        tbG3XSpan.Enabled = False
        tbG3XMin.Enabled = True
        tbG3XMax.Enabled = True
      End If
    End If

    ' btn3 is shown only while a min/max limit box has focus; see the GotFocus and LostFocus
    ' regions.
    btn3.Visible = False

    ' Clears the flag raised by the programmatic assignments above, including the blank-to-"Auto"
    ' replacements, and resets the title the Modified setter changed, so the form opens as
    ' unmodified.
    Modified = False
    lblTitle.Text = "Graph Set"


  End Sub

  ''' <summary>
  ''' Stores graph 1's new Y source and re-derives its enabled controls. Switching to a non-zero Y
  ''' also clears mKeepGraphs, while switching to 0 does not. The guard makes reassigning the same
  ''' index a no-op.
  ''' </summary>
  Private Sub cbG1Y_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbG1Y.SelectedIndexChanged

    If mG1Data.YIndex <> cbG1Y.SelectedIndex Then
      Modified = True
      mG1Data.YIndex = cbG1Y.SelectedIndex
      If mG1Data.YIndex = 0 Then 'Not active:
        tbG1YMax.Enabled = False
        tbG1YMin.Enabled = False
        cbG1X.Enabled = False
        tbG1XMin.Enabled = False
        tbG1XMax.Enabled = False
        tbG1XSpan.Enabled = False
      Else
        mKeepGraphs = False
        tbG1YMax.Enabled = True
        tbG1YMin.Enabled = True
        cbG1X.Enabled = True
        ' When X is a non-zero source, the X limit boxes are reloaded from mG1Data, which only
        ' FormValidated updates, so limits typed since the last F2 are replaced by the stored
        ' ones.
        If mG1Data.XIndex = 0 Then
          tbG1XSpan.Enabled = True
          tbG1XMin.Enabled = False
          tbG1XMax.Enabled = False
        Else
          tbG1XSpan.Enabled = False
          tbG1XMin.Enabled = True
          tbG1XMax.Enabled = True
          tbG1XMin.Text = mG1Data.XMin
          tbG1XMax.Text = mG1Data.XMax
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same logic as cbG1Y_SelectedIndexChanged, applied to graph 2's controls and mG2Data.
  ''' </summary>
  Private Sub cbG2Y_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbG2Y.SelectedIndexChanged

    If mG2Data.YIndex <> cbG2Y.SelectedIndex Then
      Modified = True
      mG2Data.YIndex = cbG2Y.SelectedIndex
      If mG2Data.YIndex = 0 Then 'Not active:
        tbG2YMax.Enabled = False
        tbG2YMin.Enabled = False
        cbG2X.Enabled = False
        tbG2XMin.Enabled = False
        tbG2XMax.Enabled = False
        tbG2XSpan.Enabled = False
      Else
        mKeepGraphs = False
        tbG2YMax.Enabled = True
        tbG2YMin.Enabled = True
        cbG2X.Enabled = True
        If mG2Data.XIndex = 0 Then
          tbG2XSpan.Enabled = True
          tbG2XMin.Enabled = False
          tbG2XMax.Enabled = False
        Else
          tbG2XSpan.Enabled = False
          tbG2XMin.Enabled = True
          tbG2XMax.Enabled = True
          tbG2XMin.Text = mG2Data.XMin
          tbG2XMax.Text = mG2Data.XMax
        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' Same logic as cbG1Y_SelectedIndexChanged, applied to graph 3's controls and mG3Data.
  ''' </summary>
  Private Sub cbG3Y_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbG3Y.SelectedIndexChanged

    If mG3Data.YIndex <> cbG3Y.SelectedIndex Then
      Modified = True
      mG3Data.YIndex = cbG3Y.SelectedIndex
      If mG3Data.YIndex = 0 Then 'Not active:
        tbG3YMax.Enabled = False
        tbG3YMin.Enabled = False
        cbG3X.Enabled = False
        tbG3XMin.Enabled = False
        tbG3XMax.Enabled = False
        tbG3XSpan.Enabled = False
      Else
        mKeepGraphs = False
        tbG3YMax.Enabled = True
        tbG3YMin.Enabled = True
        cbG3X.Enabled = True
        If mG3Data.XIndex = 0 Then
          tbG3XSpan.Enabled = True
          tbG3XMin.Enabled = False
          tbG3XMax.Enabled = False
        Else
          tbG3XSpan.Enabled = False
          tbG3XMin.Enabled = True
          tbG3XMax.Enabled = True
          tbG3XMin.Text = mG3Data.XMin
          tbG3XMax.Text = mG3Data.XMax
        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' Any real change of graph 1's X source sets Modified and clears mKeepGraphs. It then switches
  ''' between span entry (X index 0) and explicit X limits (any other index).
  ''' </summary>
  Private Sub cbG1X_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbG1X.SelectedIndexChanged

    If mG1Data.XIndex <> cbG1X.SelectedIndex Then
      Modified = True
      mKeepGraphs = False
      mG1Data.XIndex = cbG1X.SelectedIndex
      If mG1Data.XIndex = 0 Then
        tbG1XSpan.Enabled = True
        tbG1XMin.Enabled = False
        tbG1XMax.Enabled = False
      Else
        tbG1XSpan.Enabled = False
        tbG1XMin.Enabled = True
        tbG1XMax.Enabled = True
        ' Reloading from mG1Data discards limits typed since the last F2; for example, 50 typed
        ' into tbG1XMax is replaced by the stored XMax once the X source changes.
        tbG1XMin.Text = mG1Data.XMin
        tbG1XMax.Text = mG1Data.XMax
      End If 'mG1Data.XIndex = 0
    End If 'mG1Data.XIndex <> cbG1X.SelectedIndex
  End Sub

  ''' <summary>
  ''' Same logic as cbG1X_SelectedIndexChanged, applied to graph 2.
  ''' </summary>
  Private Sub cbG2X_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbG2X.SelectedIndexChanged

    If mG2Data.XIndex <> cbG2X.SelectedIndex Then
      Modified = True
      mKeepGraphs = False
      mG2Data.XIndex = cbG2X.SelectedIndex
      If mG2Data.XIndex = 0 Then
        tbG2XSpan.Enabled = True
        tbG2XMin.Enabled = False
        tbG2XMax.Enabled = False
      Else
        tbG2XSpan.Enabled = False
        tbG2XMin.Enabled = True
        tbG2XMax.Enabled = True
        tbG2XMin.Text = mG2Data.XMin
        tbG2XMax.Text = mG2Data.XMax
      End If 'mG2Data.XIndex = 0
    End If 'mG2Data.XIndex <> cbG2X.SelectedIndex
  End Sub

  ''' <summary>
  ''' Same logic as cbG1X_SelectedIndexChanged, applied to graph 3.
  ''' </summary>
  Private Sub cbG3X_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbG3X.SelectedIndexChanged

    If mG3Data.XIndex <> cbG3X.SelectedIndex Then
      Modified = True
      mKeepGraphs = False
      mG3Data.XIndex = cbG3X.SelectedIndex
      If mG3Data.XIndex = 0 Then
        tbG3XSpan.Enabled = True
        tbG3XMin.Enabled = False
        tbG3XMax.Enabled = False
      Else
        tbG3XSpan.Enabled = False
        tbG3XMin.Enabled = True
        tbG3XMax.Enabled = True
        tbG3XMin.Text = mG3Data.XMin
        tbG3XMax.Text = mG3Data.XMax
      End If 'mG3Data.XIndex = 0
    End If 'mG3Data.XIndex <> cbG3X.SelectedIndex
  End Sub

#Region " Change Sign routines where -> decides which sign "

  ''' <summary>
  ''' Selecting all text on focus lets a typed value replace the old one. Showing btn3 pairs with
  ''' the F3 sign change that tbG1XMax_KeyDown offers for the twelve limit boxes.
  ''' </summary>
  Private Sub tbG1XMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMin.GotFocus
    tbG1XMin.SelectAll()
    btn3.Visible = True
  End Sub

  Private Sub tbG2XMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMin.GotFocus
    tbG2XMin.SelectAll()
    btn3.Visible = True
  End Sub

  Private Sub tbG3XMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMin.GotFocus
    tbG3XMin.SelectAll()
    btn3.Visible = True
  End Sub

  Private Sub tbG1XMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMax.GotFocus
    tbG1XMax.SelectAll()
    btn3.Visible = True
  End Sub

  Private Sub tbG2XMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMax.GotFocus
    tbG2XMax.SelectAll()
    btn3.Visible = True
  End Sub

  Private Sub tbG3XMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMax.GotFocus
    tbG3XMax.SelectAll()
    btn3.Visible = True
  End Sub

  Private Sub tbG1YMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMin.GotFocus
    tbG1YMin.SelectAll()
    btn3.Visible = True
  End Sub

  Private Sub tbG2YMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMin.GotFocus
    tbG2YMin.SelectAll()
    btn3.Visible = True
  End Sub

  Private Sub tbG3YMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMin.GotFocus
    tbG3YMin.SelectAll()
    btn3.Visible = True
  End Sub

  Private Sub tbG1YMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMax.GotFocus
    tbG1YMax.SelectAll()
    btn3.Visible = True
  End Sub

  Private Sub tbG2YMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMax.GotFocus
    tbG2YMax.SelectAll()
    btn3.Visible = True
  End Sub

  Private Sub tbG3YMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMax.GotFocus
    tbG3YMax.SelectAll()
    btn3.Visible = True
  End Sub

#End Region

#Region " Select all routines "

  ''' <summary>
  ''' Span boxes select their text on focus but do not show btn3, since XSpan_KeyDown keeps F3 away
  ''' from them.
  ''' </summary>
  Private Sub tbG1XSpan_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XSpan.GotFocus
    tbG1XSpan.SelectAll()
  End Sub

  Private Sub tbG2XSpan_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XSpan.GotFocus
    tbG2XSpan.SelectAll()
  End Sub

  Private Sub tbG3XSpan_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XSpan.GotFocus
    tbG3XSpan.SelectAll()
  End Sub

#End Region

#Region " Lost focus, hide visibility "

  ''' <summary>
  ''' Hides btn3 when a limit box loses focus; each show in a GotFocus handler has a matching hide
  ''' in this region.
  ''' </summary>
  Private Sub tbG1XMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMin.LostFocus
    btn3.Visible = False
  End Sub

  Private Sub tbG2XMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMin.LostFocus
    btn3.Visible = False
  End Sub

  Private Sub tbG3XMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMin.LostFocus
    btn3.Visible = False
  End Sub

  Private Sub tbG1XMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMax.LostFocus
    btn3.Visible = False
  End Sub

  Private Sub tbG2XMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMax.LostFocus
    btn3.Visible = False
  End Sub

  Private Sub tbG3XMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMax.LostFocus
    btn3.Visible = False
  End Sub

  Private Sub tbG1YMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMin.LostFocus
    btn3.Visible = False
  End Sub

  Private Sub tbG2YMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMin.LostFocus
    btn3.Visible = False
  End Sub

  Private Sub tbG3YMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMin.LostFocus
    btn3.Visible = False
  End Sub

  Private Sub tbG1YMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMax.LostFocus
    btn3.Visible = False
  End Sub

  Private Sub tbG2YMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMax.LostFocus
    btn3.Visible = False
  End Sub

  Private Sub tbG3YMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMax.LostFocus
    btn3.Visible = False
  End Sub

#End Region

#Region " Axis value validation "

  ''' <summary>
  ''' Leaving a limit box with text that Double.Parse rejects, such as an empty box, letters or
  ''' "Auto" itself, resets the text to "Auto". Parsed numbers are kept exactly as typed, so "1e3"
  ''' stays "1e3", and r only receives the parse result. Parsing follows the current culture, which
  ''' decides the accepted decimal separator.
  ''' </summary>
  Private Sub tbG1YMin_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMin.Validated
    Dim r As Double
    Try
      r = Double.Parse(tbG1YMin.Text)
    Catch ex As Exception
      tbG1YMin.Text = "Auto"
    End Try
  End Sub

  Private Sub tbG1YMax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMax.Validated
    Dim r As Double
    Try
      r = Double.Parse(tbG1YMax.Text)
    Catch ex As Exception
      tbG1YMax.Text = "Auto"
    End Try
  End Sub

  Private Sub tbG1XMin_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMin.Validated
    Dim r As Double
    Try
      r = Double.Parse(tbG1XMin.Text)
    Catch ex As Exception
      tbG1XMin.Text = "Auto"
    End Try
  End Sub

  Private Sub tbG1XMax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMax.Validated
    Dim r As Double
    Try
      r = Double.Parse(tbG1XMax.Text)
    Catch ex As Exception
      tbG1XMax.Text = "Auto"
    End Try
  End Sub

  ''' <summary>
  ''' Graph 2 and graph 3 limit boxes repeat the same rule below.
  ''' </summary>
  Private Sub tbG2YMin_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMin.Validated
    Dim r As Double
    Try
      r = Double.Parse(tbG2YMin.Text)
    Catch ex As Exception
      tbG2YMin.Text = "Auto"
    End Try
  End Sub

  Private Sub tbG2YMax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMax.Validated
    Dim r As Double
    Try
      r = Double.Parse(tbG2YMax.Text)
    Catch ex As Exception
      tbG2YMax.Text = "Auto"
    End Try
  End Sub

  Private Sub tbG2XMin_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMin.Validated
    Dim r As Double
    Try
      r = Double.Parse(tbG2XMin.Text)
    Catch ex As Exception
      tbG2XMin.Text = "Auto"
    End Try
  End Sub

  Private Sub tbG2XMax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMax.Validated
    Dim r As Double
    Try
      r = Double.Parse(tbG2XMax.Text)
    Catch ex As Exception
      tbG2XMax.Text = "Auto"
    End Try
  End Sub

  Private Sub tbG3YMin_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMin.Validated
    Dim r As Double
    Try
      r = Double.Parse(tbG3YMin.Text)
    Catch ex As Exception
      tbG3YMin.Text = "Auto"
    End Try
  End Sub

  Private Sub tbG3YMax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMax.Validated
    Dim r As Double
    Try
      r = Double.Parse(tbG3YMax.Text)
    Catch ex As Exception
      tbG3YMax.Text = "Auto"
    End Try
  End Sub

  Private Sub tbG3XMin_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMin.Validated
    Dim r As Double
    Try
      r = Double.Parse(tbG3XMin.Text)
    Catch ex As Exception
      tbG3XMin.Text = "Auto"
    End Try
  End Sub

  Private Sub tbG3XMax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMax.Validated
    Dim r As Double
    Try
      r = Double.Parse(tbG3XMax.Text)
    Catch ex As Exception
      tbG3XMax.Text = "Auto"
    End Try
  End Sub

#End Region

#Region " Variables SelectedIndexChanged "

  ''' <summary>
  ''' Records the new list position for variable 1 and marks the form modified only on a real
  ''' change, so Load's own assignment of the stored index is ignored.
  ''' </summary>
  Private Sub cbVar1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVar1.SelectedIndexChanged
    If mUserVarNI(0) <> cbVar1.SelectedIndex Then
      mUserVarNI(0) = cbVar1.SelectedIndex
      Modified = True
    End If
  End Sub

  Private Sub cbVar2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVar2.SelectedIndexChanged
    If mUserVarNI(1) <> cbVar2.SelectedIndex Then
      mUserVarNI(1) = cbVar2.SelectedIndex
      Modified = True
    End If
  End Sub

  Private Sub cbVar3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVar3.SelectedIndexChanged
    If mUserVarNI(2) <> cbVar3.SelectedIndex Then
      mUserVarNI(2) = cbVar3.SelectedIndex
      Modified = True
    End If
  End Sub

  Private Sub cbVar4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVar4.SelectedIndexChanged
    If mUserVarNI(3) <> cbVar4.SelectedIndex Then
      mUserVarNI(3) = cbVar4.SelectedIndex
      Modified = True
    End If
  End Sub

  Private Sub cbVar5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVar5.SelectedIndexChanged
    If mUserVarNI(4) <> cbVar5.SelectedIndex Then
      mUserVarNI(4) = cbVar5.SelectedIndex
      Modified = True
    End If
  End Sub

#End Region

#Region " Key Handlers "

  ''' <summary>
  ''' Shared key dispatcher for buttons, combos and text boxes; it returns True when it recognises
  ''' the key. Visual Basic Case blocks do not fall through, so F3 and F4 match but do nothing here,
  ''' and only F5 reaches ClearGraphs.
  ''' </summary>
  Private Function AllKeyDown(ByVal aKey As System.Windows.Forms.Keys) As Boolean
    AllKeyDown = True
    Select Case aKey
      Case Keys.F2 ' Accept
        ' Setting DialogResult on a modal form closes it. If validation fails, the dialog stays
        ' open with focus moved to the failing span box.
        If FormValidated() Then Me.DialogResult = Windows.Forms.DialogResult.OK
      Case Keys.F1 ' Cancel
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

      Case Keys.F3
      Case Keys.F4
      Case Keys.F5

        ClearGraphs()

      ' F8 opens the user graph settings help topic modally, and editing resumes after it closes.
      Case Keys.F8

        Dim dlg As New HelpDlg(HelpDlg.ETopics.eUserGraphSettings)
        dlg.ShowDialog()
      Case Else

        AllKeyDown = False

    End Select

  End Function

  ''' <summary>
  ''' Copies every axis limit and span from the boxes into the three graph objects, graph by graph,
  ''' and returns False only for a span outside 2 to 60. Each block runs only while the result is
  ''' still True, so after a span error the remaining fields are not copied in that pass. A
  ''' non-numeric limit is never an error; it is rewritten to "Auto" and stored as such.
  ''' </summary>
  Private Function FormValidated() As Boolean

    FormValidated = True

    Dim auxOut As Integer = 0
    Dim auxOutValue As Double = 0
    'Check that any user entries are valid:
    'First check TextBoxes' inputs:
    If FormValidated Then 'See if validation error:
      Try
        ' The parse only tests the text; the string itself, not the parsed number, is what gets
        ' stored, so either "Auto" or the number as typed reaches mG1Data.YMin.
        auxOutValue = Double.Parse(tbG1YMin.Text)
      Catch ex As Exception
        tbG1YMin.Text = "Auto"
      End Try
      If tbG1YMin.Text <> mG1Data.YMin Then mG1Data.YMin = tbG1YMin.Text
    End If

    If FormValidated Then 'See if validation error:
      Try
        auxOutValue = Double.Parse(tbG1YMax.Text)
      Catch ex As Exception
        tbG1YMax.Text = "Auto"
      End Try
      If tbG1YMax.Text <> mG1Data.YMax Then mG1Data.YMax = tbG1YMax.Text
    End If

    ' Span check examples: "abc" fails Integer.Parse and becomes 10, which is in range, so the box
    ' is rewritten to "10" and stored. "1" shows the minimum message and returns False. "90" shows
    ' the maximum message, returns False, and leaves graph 1's X limits and all of graphs 2 and 3
    ' uncopied.
    If FormValidated Then 'See if validation error:
      Try
        auxOut = Integer.Parse(tbG1XSpan.Text)
      Catch ex As Exception
        auxOut = 10
      End Try

      'Check for span of reasonable time (2 to 60 minutes):
      If auxOut < 2 Then
        auxOut = 2
        Dim dlg As New MsgDlg("Minimum span is two minutes.", "CIRAS-3")
        dlg.ShowDialog()
        FormValidated = False
        tbG1XSpan.Focus()
      ElseIf auxOut > 60 Then
        auxOut = 60
        Dim dlg As New MsgDlg("Maximum span is 60 minutes.", "CIRAS-3")
        dlg.ShowDialog()
        FormValidated = False
        tbG1XSpan.Focus()
      Else
        ' Writing the parsed integer back normalises the text, so "05" becomes "5", before it is
        ' compared with XSpanIndex and stored there.
        tbG1XSpan.Text = auxOut
        If (tbG1XSpan.Text <> mG1Data.XSpanIndex) Then mG1Data.XSpanIndex = tbG1XSpan.Text
      End If
    End If

    If FormValidated Then 'See if validation error:
      Try
        auxOutValue = Double.Parse(tbG1XMin.Text)
      Catch ex As Exception
        tbG1XMin.Text = "Auto"
      End Try
      If tbG1XMin.Text <> mG1Data.XMin Then mG1Data.XMin = tbG1XMin.Text
    End If

    If FormValidated Then 'See if validation error:
      Try
        auxOutValue = Double.Parse(tbG1XMax.Text)
      Catch ex As Exception
        tbG1XMax.Text = "Auto"
      End Try
      If tbG1XMax.Text <> mG1Data.XMax Then mG1Data.XMax = tbG1XMax.Text
    End If

    ' Graph 2 repeats graph 1's sequence: Y min, Y max, span, X min, then X max.
    If FormValidated Then 'See if validation error:
      Try
        auxOutValue = Double.Parse(tbG2YMin.Text)
      Catch ex As Exception
        tbG2YMin.Text = "Auto"
      End Try
      If tbG2YMin.Text <> mG2Data.YMin Then mG2Data.YMin = tbG2YMin.Text
    End If

    If FormValidated Then 'See if validation error:
      Try
        auxOutValue = Double.Parse(tbG2YMax.Text)
      Catch ex As Exception
        tbG2YMax.Text = "Auto"
      End Try
      If tbG2YMax.Text <> mG2Data.YMax Then mG2Data.YMax = tbG2YMax.Text
    End If

    If FormValidated Then 'See if validation error:
      Try
        auxOut = Integer.Parse(tbG2XSpan.Text)
      Catch ex As Exception
        auxOut = 10
      End Try

      'Check for span of reasonable time (2 to 60 minutes):
      If auxOut < 2 Then
        auxOut = 2
        Dim dlg As New MsgDlg("Minimum span is two minutes.", "CIRAS-3")
        dlg.ShowDialog()
        FormValidated = False
        tbG2XSpan.Focus()
      ElseIf auxOut > 60 Then
        auxOut = 60
        Dim dlg As New MsgDlg("Maximum span is 60 minutes.", "CIRAS-3")
        dlg.ShowDialog()
        FormValidated = False
        tbG2XSpan.Focus()
      Else
        tbG2XSpan.Text = auxOut
        If (tbG2XSpan.Text <> mG2Data.XSpanIndex) Then mG2Data.XSpanIndex = tbG2XSpan.Text
      End If
    End If

    If FormValidated Then 'See if validation error:
      Try
        auxOutValue = Double.Parse(tbG2XMin.Text)
      Catch ex As Exception
        tbG2XMin.Text = "Auto"
      End Try
      If tbG2XMin.Text <> mG2Data.XMin Then mG2Data.XMin = tbG2XMin.Text
    End If

    If FormValidated Then 'See if validation error:
      Try
        auxOutValue = Double.Parse(tbG2XMax.Text)
      Catch ex As Exception
        tbG2XMax.Text = "Auto"
      End Try
      If tbG2XMax.Text <> mG2Data.XMax Then mG2Data.XMax = tbG2XMax.Text
    End If

    ' Graph 3 repeats the same sequence, still skipped entirely if an earlier span failed.
    If FormValidated Then 'See if validation error:
      Try
        auxOutValue = Double.Parse(tbG3YMin.Text)
      Catch ex As Exception
        tbG3YMin.Text = "Auto"
      End Try
      If tbG3YMin.Text <> mG3Data.YMin Then mG3Data.YMin = tbG3YMin.Text
    End If

    If FormValidated Then 'See if validation error:
      Try
        auxOutValue = Double.Parse(tbG3YMax.Text)
      Catch ex As Exception
        tbG3YMax.Text = "Auto"
      End Try
      If tbG3YMax.Text <> mG3Data.YMax Then mG3Data.YMax = tbG3YMax.Text
    End If

    If FormValidated Then 'See if validation error:
      Try
        auxOut = Integer.Parse(tbG3XSpan.Text)
      Catch ex As Exception
        auxOut = 10
      End Try

      'Check for span of reasonable time (2 to 60 minutes):
      If auxOut < 2 Then
        auxOut = 2
        Dim dlg As New MsgDlg("Minimum span is two minutes.", "CIRAS-3")
        dlg.ShowDialog()
        FormValidated = False
        tbG3XSpan.Focus()
      ElseIf auxOut > 60 Then
        auxOut = 60
        Dim dlg As New MsgDlg("Maximum span is 60 minutes.", "CIRAS-3")
        dlg.ShowDialog()
        FormValidated = False
        tbG3XSpan.Focus()
      Else
        tbG3XSpan.Text = auxOut
        If tbG3XSpan.Text <> mG3Data.XSpanIndex Then mG3Data.XSpanIndex = tbG3XSpan.Text
      End If
    End If

    If FormValidated Then 'See if validation error:
      Try
        auxOutValue = Double.Parse(tbG3XMin.Text)
      Catch ex As Exception
        tbG3XMin.Text = "Auto"
      End Try
      If tbG3XMin.Text <> mG3Data.XMin Then mG3Data.XMin = tbG3XMin.Text
    End If

    If FormValidated Then 'See if validation error:
      Try
        auxOutValue = Double.Parse(tbG3XMax.Text)
      Catch ex As Exception
        tbG3XMax.Text = "Auto"
      End Try
      If tbG3XMax.Text <> mG3Data.XMax Then mG3Data.XMax = tbG3XMax.Text
    End If
  End Function

  ''' <summary>
  ''' The three buttons forward their keys to AllKeyDown, so the function keys act the same
  ''' whichever control has focus.
  ''' </summary>
  Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btn1.KeyDown, btn2.KeyDown, btn8.KeyDown

    Call AllKeyDown(e.KeyData)

  End Sub

  ''' <summary>
  ''' Limit boxes run the shared dispatcher first, where F3 does nothing, and then negate their own
  ''' value on F3.
  ''' </summary>
  Private Sub tbG1XMax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbG1XMax.KeyDown, tbG2XMax.KeyDown, tbG3XMax.KeyDown, _
                                                                                                             tbG1YMax.KeyDown, tbG2YMax.KeyDown, tbG3YMax.KeyDown, _
                                                                                                             tbG1XMin.KeyDown, tbG2XMin.KeyDown, tbG3XMin.KeyDown, _
                                                                                                             tbG1YMin.KeyDown, tbG2YMin.KeyDown, tbG3YMin.KeyDown

    Call AllKeyDown(e.KeyData)

    If e.KeyData = Keys.F3 Then
      ChangeSign(sender)
    End If

  End Sub

  ''' <summary>
  ''' F3 is filtered out here, so in a span box it neither reaches AllKeyDown nor changes sign.
  ''' </summary>
  Private Sub XSpan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbG1XSpan.KeyDown, tbG2XSpan.KeyDown, tbG3XSpan.KeyDown

    If e.KeyData <> Keys.F3 Then Call AllKeyDown(e.KeyData)

  End Sub

  ''' <summary>
  ''' Negates a limit box in place: "12.5" becomes "-12.5" and "-3" becomes "3". If the text does
  ''' not parse, as with "Auto" or an empty box, the exception is swallowed and the text is left
  ''' unchanged. Writing the new text raises TextChanged, which marks the form modified.
  ''' </summary>
  Private Sub ChangeSign(ByVal sender As Object)

    Dim tb As TextBox = Nothing
    Dim d As Double = 0

    Try

      ' sender must be a TextBox; the only caller is the limit boxes' KeyDown handler.
      tb = sender
      d = Double.Parse(tb.Text)
      d *= -1
      tb.Text = d

    Catch

    End Try

  End Sub

  ''' <summary>
  ''' All eleven combos forward their keys, so F1, F2, F5 and F8 still work while a list has focus.
  ''' </summary>
  Private Sub cbSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbG1X.KeyDown, cbG2X.KeyDown, cbG3X.KeyDown, _
                                                                                                               cbG1Y.KeyDown, cbG2Y.KeyDown, cbG3Y.KeyDown, _
                                                                                                               cbVar1.KeyDown, cbVar2.KeyDown, cbVar3.KeyDown, cbVar4.KeyDown, cbVar5.KeyDown
    Call AllKeyDown(e.KeyData)
  End Sub

#End Region

#Region "Set Modified Flag"
  ''' <summary>
  ''' Any text change, whether typed or assigned by code, marks the form modified; this is why Load
  ''' clears Modified after filling the boxes.
  ''' </summary>
  Private Sub tbG1YMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMin.TextChanged
    Modified = True
  End Sub

  Private Sub tbG1YMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMax.TextChanged

    Modified = True
  End Sub

  Private Sub tbG1XSpan_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XSpan.TextChanged

    Modified = True
  End Sub

  Private Sub tbG1XMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMin.TextChanged
    Modified = True
  End Sub

  Private Sub tbG1XMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMax.TextChanged
    Modified = True
  End Sub


  Private Sub tbG2YMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMin.TextChanged
    Modified = True
  End Sub

  Private Sub tbG2YMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMax.TextChanged
    Modified = True
  End Sub

  Private Sub tbG2XSpan_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XSpan.TextChanged
    Modified = True
  End Sub

  Private Sub tbG2XMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMin.TextChanged

    Modified = True
  End Sub

  Private Sub tbG2XMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMax.TextChanged
    Modified = True
  End Sub


  Private Sub tbG3YMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMin.TextChanged
    Modified = True
  End Sub

  Private Sub tbG3YMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMax.TextChanged

    Modified = True
  End Sub

  Private Sub tbG3XSpan_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XSpan.TextChanged
    Modified = True
  End Sub

  Private Sub tbG3XMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMin.TextChanged

    Modified = True
  End Sub

  Private Sub tbG3XMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMax.TextChanged
    Modified = True
  End Sub

#End Region

  ''' <summary>
  ''' Asks for Yes/No confirmation and calls the main form's ResetGraphsX only on Yes. The dialog
  ''' stays open either way, and this form's own settings are not touched.
  ''' </summary>
  Private Sub ClearGraphs()
    Dim r As MsgBoxResult = MsgBox("Are you certain you wish to clear the graphs?", _
                                   MsgBoxStyle.YesNo, "CIRAS-3")
    If r = MsgBoxResult.Yes Then
      gMainForm.ResetGraphsX()
    End If
  End Sub

End Class

' Adds two private value types and a set of focus handlers to the settings form. DescFileInfo
' pairs a location with a description and sorts by description, so collections of them can be
' sorted with the default comparer. AccessoryObject wraps a display name and an accessory id for
' list controls. The radio-button handlers swap colours as focus moves so the focused option
' stands out. The text-box handlers select the whole contents on entry.
Partial Public Class SettingsDlg
    Inherits System.Windows.Forms.Form

    ' ******************************************************************************************
    ' * private structure to hold information about a descriptor file
    ' *****************************************************************************************/

    Private Structure DescFileInfo
        Implements IComparable

        Public Property Location As String

        Public Property Description As String

        ''' <summary>
        ''' Orders by Description alone, using culture-sensitive string comparison. Two entries with
        ''' the same description but different locations compare equal (0), so their order after a
        ''' sort is not fixed. Nothing, or any other type, fails the TypeOf test and raises
        ''' ArgumentException.
        ''' </summary>
        Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
            Dim vInfo As DescFileInfo

            If TypeOf obj Is DescFileInfo Then
                Dim vObj As Object = obj
                vInfo = CType(vObj, DescFileInfo)
                ' This instance's Description must be set. An argument whose Description is
                ' Nothing sorts before it.
                Return Description.CompareTo(vInfo.Description)
            Else
                Throw New ArgumentException("object is not a DescFileInfo")
            End If
        End Function
    End Structure

    ''' <summary>
    ''' Structure encapsulating the drop down list elements
    ''' </summary>
    ''' <remarks></remarks>
    Private Structure AccessoryObject
        Public ReadOnly Property Name() As String
            Get
                Return mName
            End Get
        End Property

        Public ReadOnly Property AccId() As CirasLcsSettings.EAccId
            Get
                Return mAccId
            End Get
        End Property

        ''' <summary>
        ''' Set only by the constructor. A default value of the structure has a Nothing name and the
        ''' enum's zero value as its id.
        ''' </summary>
        Private mName As String
        Private mAccId As CirasLcsSettings.EAccId

        Public Sub New(ByVal aName As String, ByVal aId As CirasLcsSettings.EAccId)
            mName = aName
            mAccId = aId
        End Sub

        ''' <summary>
        ''' List and combo controls use ToString for their display text, so the name is shown while
        ''' the selected item still carries its AccId.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Structure


#Region "Text Box Focus"

    ''' <summary>
    ''' Restores the fixed unfocused colours, undoing the highlight set on focus. Every LostFocus
    ''' handler here uses the same colour pair.
    ''' </summary>
    Private Sub rbSoilUnitone_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSoilUnitone.LostFocus
        rbSoilUnitone.BackColor = Color.FromArgb(217, 231, 242)
        rbSoilUnitone.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' Marks the focused radio button with the system active-caption colour and white text.
    ''' </summary>
    Private Sub rbFCO2zero_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFCO2zero.GotFocus
        rbFCO2zero.BackColor = SystemColors.ActiveCaption
        rbFCO2zero.ForeColor = Color.White
    End Sub
    Private Sub rbFCO2zero_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFCO2zero.LostFocus
        rbFCO2zero.BackColor = Color.FromArgb(217, 231, 242)
        rbFCO2zero.ForeColor = Color.Black
    End Sub
    Private Sub rbFCO2one_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFCO2one.GotFocus
        rbFCO2one.BackColor = SystemColors.ActiveCaption
        rbFCO2one.ForeColor = Color.White
    End Sub
    Private Sub rbFCO2one_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFCO2one.LostFocus
        rbFCO2one.BackColor = Color.FromArgb(217, 231, 242)
        rbFCO2one.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Selects all the text on entry so that typing replaces the old value instead of adding to it.
    ''' Each text-box handler below does the same for its own box.
    ''' </summary>
    Private Sub tbRedPcCF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRedPcCF.GotFocus
        tbRedPcCF.SelectAll()
    End Sub

    Private Sub tbGreenPcCF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbGreenPcCF.GotFocus
        tbGreenPcCF.SelectAll()
    End Sub

    Private Sub tbBluePcCF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBluePcCF.GotFocus
        tbBluePcCF.SelectAll()
    End Sub

    Private Sub tbWhitePcCF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbWhitePcCF.GotFocus
        tbWhitePcCF.SelectAll()
    End Sub

    Private Sub tbSetTempCF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSetTempCF.GotFocus
        tbSetTempCF.SelectAll()
    End Sub

    Private Sub tbCO2rOptionIR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCO2rOptionIR.GotFocus
        tbCO2rOptionIR.SelectAll()
    End Sub

    Private Sub tbH2OrOptionIR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbH2OrOptionIR.GotFocus
        tbH2OrOptionIR.SelectAll()
    End Sub

    Private Sub tbCuvFlowIR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCuvFlowIR.GotFocus
        tbCuvFlowIR.SelectAll()
    End Sub

    Private Sub tbAnFlowIR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAnFlowIR.GotFocus
        tbAnFlowIR.SelectAll()
    End Sub

    Private Sub tbInsectWgt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbInsectWgt.GotFocus
        tbInsectWgt.SelectAll()
    End Sub

    Private Sub tbNumInsects_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNumInsects.GotFocus
        tbNumInsects.SelectAll()
    End Sub

    Private Sub tbLeafAreaCF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLeafAreaCF.GotFocus
        tbLeafAreaCF.SelectAll()
    End Sub

#End Region

End Class

''' <summary>
''' A modal dialog that edits one person's purchase and sale details for a building. ShowModal loads
''' the record for the given ID and can replace its fields with another record's values. It then
''' blocks in ShowDialog until the dialog closes. The save button reads the controls back into
''' mudtPFLBuilding, writes it through CBLBuilding.PFLDetailUpdate and closes with OK, after which
''' the caller can read DetailData. The Closing handler shares mblnValueChange and RequireName with
''' the save path: it can cancel the close to offer a save, or to enforce a name.
''' </summary>
Public Class frmBuildingPeopleDetail

#Region " Form-Level Variables "
    Private mbRequireName As Boolean = False
#End Region

#Region " Consts "
    Private Const MODULE_NAME As String = "frmDocumentDetail"
#End Region

#Region " Variables "
    'Changes flag
    Public mblnValueChange As Boolean
    'Classes
    Private mudtPFLBuilding As CBLBuilding.PeopleFileLinkDetails
    ''' <summary>
    ''' Replaced in ShowModal by the calling form; CType there throws InvalidCastException if the
    ''' caller is not a frmBuildings.
    ''' </summary>
    Private mclsForm As New frmBuildings
    Private mclsDict As New CBLDictionary
    Private menmDocType As Object = CBLDoc.DocTypeEnum.dtBuilding
    'GET
    Public ReadOnly Property DetailData() As CBLBuilding.PeopleFileLinkDetails
        Get
            ' After a successful save this holds the values FormDataGet read from the controls, so
            ' callers should read it once ShowModal has returned.
            Return mudtPFLBuilding
        End Get
    End Property

    ''' <summary>
    ''' Both datasets are reloaded by ControlsInit on every ShowModal and bound to the name combos.
    ''' </summary>
    Public mdsGiven As DataSet
    Public mdsSurname As DataSet

#End Region

    ''' <summary>
    ''' Read when Save is clicked and again during Closing, so it must be set before ShowModal to
    ''' take effect.
    ''' </summary>
    Public Property RequireName() As Boolean
        Get
            Return mbRequireName
        End Get
        Set(ByVal value As Boolean)
            mbRequireName = value
        End Set
    End Property


#Region " Subs "
    'Shows or fills form
    Public Overloads Sub ShowModal(ByRef iForm As System.Windows.Forms.Form, _
                                   ByVal iID As Long, Optional ByVal CopyDataID As Integer = -1)
        mclsForm = CType(iForm, frmBuildings)
        'Adds or removes handler to all editboxes on form
        MComboFly.AddHandlerToComboEditBox(Me, True)
        'Clears all data from form
        ControlsInit()
        Dim clsBuild As New CBLBuilding
        ' iID is a Long but is narrowed with CInt, so an ID above Integer.MaxValue (2147483647)
        ' throws OverflowException here.
        mudtPFLBuilding = clsBuild.PFLDetailsGet(CBLDoc.DocTypeEnum.dtBuilding, CInt(iID))
        'Fills form with data
        FormDataFill(mudtPFLBuilding)
        ' -1 is the default and means no copy; any other value is loaded as a second record.
        If CopyDataID <> -1 Then
            Dim udtCopy As CBLBuilding.PeopleFileLinkDetails
            ' Clearing first means the given-name combo stays blank, since FormDataFillCopy never
            ' sets it; mudtPFLBuilding still holds the record for iID, so a save writes the copied
            ' values under that record.
            MCommon.FormDataClear(Me)
            udtCopy = clsBuild.PFLDetailsGet(CBLDoc.DocTypeEnum.dtBuilding, CopyDataID)
            FormDataFillCopy(udtCopy)

        End If
        ' Reset after all filling so the Closing prompt only reflects changes made after this
        ' point.
        mblnValueChange = False
        'Shows the Form
        Me.ShowDialog()

    End Sub

    'Clears form
    Private Sub ControlsInit()
        'Clears valie from comboboxes and editboxes
        MCommon.FormDataClear(Me)

        'Setting maxlength on combo's and editbox's
        txtImprovements.MaxLength = 2000
        ' MaxLength limits what the user types; text assigned in code by the fill routines is not
        ' cut to these lengths.
        txtSoldTo.MaxLength = 100
        txtSalePrice.MaxLength = 10
        txtDateSold.MaxLength = 100
        txtPurchaseFrom.MaxLength = 100
        txtPurchaseInstr.MaxLength = 100
        txtPurchasePrice.MaxLength = 10
        txtRemarks.MaxLength = 65535
        txtOR.MaxLength = 10
        txtAptSuite.MaxLength = 10
        txtDatePurchased.MaxLength = 100
        cboGiven.TextBox.MaxLength = 100
        cboSurname.TextBox.MaxLength = 100

        'Fills combos
        mdsGiven = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmGiven)
        mdsSurname = mclsDict.DictionaryDataGet(CBLDictionary.DictionaryModesEnum.dmSurname)

        ' Binds each combo to its dataset using the named ID and display columns, so SelectedValue
        ' later yields the dictionary ID.
        MCommon.ComboInit(cboGiven, mdsGiven, "GivenID", "AlternateGiven")
        MCommon.ComboInit(cboSurname, mdsSurname, "SurnameID", "Surname")

    End Sub

    'Fills form with data
    Private Sub FormDataFill(ByVal iPFLDocument As CBLBuilding.PeopleFileLinkDetails)
        ' The ID is compared with its type's default value, so for a numeric ID a 0 leaves no item
        ' selected instead of looking for ID 0.
        cboGiven.SelectedValue = IIf(iPFLDocument.GivenID = Nothing, Nothing, iPFLDocument.GivenID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)
        txtAptSuite.Text = iPFLDocument.AptSuite
        txtDatePurchased.Text = iPFLDocument.DatePurchased
        txtDateSold.Text = iPFLDocument.DateSold
        txtImprovements.Text = iPFLDocument.Improvments
        txtOR.Text = iPFLDocument.O_R
        txtPurchaseFrom.Text = iPFLDocument.PurchasedFrom
        txtPurchaseInstr.Text = iPFLDocument.PurchasedInstr
        txtPurchasePrice.Text = iPFLDocument.PurchasePrice
        txtRemarks.Text = iPFLDocument.Remarks
        txtSalePrice.Text = iPFLDocument.SalePrice
        txtSoldTo.Text = iPFLDocument.SoldTo

    End Sub

    'Fills form with copied data (given name is not copied)
    Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLBuilding.PeopleFileLinkDetails)
        ' Same as FormDataFill except the given name, which is left empty for the user to enter.
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)
        txtAptSuite.Text = iPFLDocument.AptSuite
        txtDatePurchased.Text = iPFLDocument.DatePurchased
        txtDateSold.Text = iPFLDocument.DateSold
        txtImprovements.Text = iPFLDocument.Improvments
        txtOR.Text = iPFLDocument.O_R
        txtPurchaseFrom.Text = iPFLDocument.PurchasedFrom
        txtPurchaseInstr.Text = iPFLDocument.PurchasedInstr
        txtPurchasePrice.Text = iPFLDocument.PurchasePrice
        txtRemarks.Text = iPFLDocument.Remarks
        txtSalePrice.Text = iPFLDocument.SalePrice
        txtSoldTo.Text = iPFLDocument.SoldTo

    End Sub

    'Takes fata from form into User Defined Type
    Private Sub FormDataGet()
        ' An empty combo stores Nothing as the ID; the typed names are stored as well on the next
        ' two lines, so both ID and text reach the update.
        mudtPFLBuilding.GivenID = IIf(cboGiven.Text.Length = 0, Nothing, cboGiven.SelectedValue)
        mudtPFLBuilding.SurnameID = IIf(cboSurname.Text.Length = 0, Nothing, cboSurname.SelectedValue)
        mudtPFLBuilding.Surname = cboSurname.Text
        mudtPFLBuilding.GivenName = cboGiven.Text
        mudtPFLBuilding.AptSuite = txtAptSuite.Text
        mudtPFLBuilding.DatePurchased = txtDatePurchased.Text
        mudtPFLBuilding.DateSold = txtDateSold.Text
        mudtPFLBuilding.Improvments = txtImprovements.Text
        mudtPFLBuilding.O_R = txtOR.Text
        mudtPFLBuilding.PurchasedFrom = txtPurchaseFrom.Text
        mudtPFLBuilding.PurchasedInstr = txtPurchaseInstr.Text
        mudtPFLBuilding.PurchasePrice = txtPurchasePrice.Text
        mudtPFLBuilding.Remarks = txtRemarks.Text
        mudtPFLBuilding.SalePrice = txtSalePrice.Text
        mudtPFLBuilding.SoldTo = txtSoldTo.Text

        ' The audit stamp is set only when the form holds data; an empty form gets the default
        ' date and a blank user name instead.
        If MCommon.IsFormDataFilled(Me) Then
            mudtPFLBuilding.UpdateDate = Now.Date
            mudtPFLBuilding.UpdatedBy = MCommon.gstrUserName
        Else
            mudtPFLBuilding.UpdateDate = MCommon.GetDefDate
            mudtPFLBuilding.UpdatedBy = ""
        End If
    End Sub


    'Can close page on[This buttin subs]
    Private Sub btnExit_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles UiButton1.Click
        ' Blocks the save before anything is written when RequireName is set and both names are
        ' blank after trimming, e.g. a surname of only spaces counts as blank.
        If mbRequireName And (Me.cboSurname.Text.Trim = String.Empty) And (Me.cboGiven.Text.Trim = String.Empty) Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", _
                "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' DataFromFormSaved shows its own errors and does not rethrow. Setting DialogResult closes
        ' the dialog, and the Closing handler may still cancel it (a further Close would close it
        ' unchecked where setting DialogResult runs the Closing handler at once, as under Mono).
        Try
            ' On failure this sets DialogResult to Cancel, which the next line keeps instead of
            ' overwriting with OK.
            DataFromFormSaved()
            'Sets changes flag
            If DialogResult <> DialogResult.Cancel Then Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch Exp As Exception
            MsgBox( _
                          "Project Name: CLOOZ." & vbCrLf & _
                          "Source: " & Exp.TargetSite.ReflectedType.Name & "." & Exp.TargetSite.Name & vbCrLf & _
                          "Description: " & Exp.Message, _
                          MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    'Close handler
    Private Sub frmDocumentDetail_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Answering Yes cancels the close so the user can go back and save; No lets the form
            ' close and drop the changes.
            If mblnValueChange = True Then
                If MsgBox("You have got unsaved data in the form." & vbCrLf & _
                    "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    'Would you like to exit yes no
                    e.Cancel = True

                End If
            End If
            ''Form validation
            If (Me.DialogResult = Windows.Forms.DialogResult.OK) _
                   And mbRequireName _
                   And (Me.cboSurname.Text.Trim = String.Empty) _
                   And (Me.cboGiven.Text.Trim = String.Empty) Then
                ' Repeats the save-button check, so an OK close is also refused while both names
                ' are blank.
                MessageBox.Show("A surname or given name must be entered to identify this person.", _
                    "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                e.Cancel = True

            End If
            'Adds or removes handler to all editboxes on form
            If e.Cancel = False Then
                ' Removes the handlers added in ShowModal only when the form really closes; a
                ' cancelled close keeps them so editing still works.
                MComboFly.AddHandlerToComboEditBox(Me, False)
            End If
        Catch Exp As Exception
            MsgBox( _
                      "Project Name: CLOOZ." & vbCrLf & _
                      "Source: " & Exp.TargetSite.ReflectedType.Name & "." & Exp.TargetSite.Name & vbCrLf & _
                      "Description: " & Exp.Message, _
                      MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


    'Can close page on[This buttin subs]
    Public Sub btnCancel_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
                               Handles UiButton2.Click
        'Doesn't set changes flag
        mblnValueChange = False
        'Closes form
        Me.Close()
    End Sub

    'Saves changed data
    Private Sub DataFromFormSaved()
        Try
            'Declarations
            Dim clsBuild As New CBLBuilding
            Dim intIndex As Integer

            FormDataGet()
            ' The returned index is kept in intIndex only; the dialog relies on the DialogResult
            ' set below to report success.
            intIndex = clsBuild.PFLDetailUpdate(CBLDoc.DocTypeEnum.dtBuilding, mudtPFLBuilding)
            ' Cleared after a successful update, before DialogResult starts the close, so the
            ' Closing handler does not ask to save again.
            mblnValueChange = False
            'Sets changes flag
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch Exp As Exception
            ' Errors are shown here and not rethrown, so btnExit_Click learns of a failure only
            ' through DialogResult.
            MsgBox( _
                           "Project Name: CLOOZ." & vbCrLf & _
                           "Source: " & Exp.TargetSite.ReflectedType.Name & "." & Exp.TargetSite.Name & vbCrLf & _
                           "Description: " & Exp.Message, _
                           MsgBoxStyle.Critical, "Error")
            ' Cancel marks the failure for btnExit_Click; setting it on a modal form also starts
            ' the close, which the Closing handler can still stop.
            DialogResult = DialogResult.Cancel

        End Try
    End Sub
#End Region

End Class

' Moves birth-record data between a CBLDoc.PeopleFileLinkDocument and the form's combo boxes, text
' boxes and check boxes, and handles the save, cancel and close paths. FormDataFillCopy loads a
' document into the controls, and FormDataGet copies the controls back into the shared
' mudtPFLDocument field. DataFromFormSaved runs FormDataGet and then stores the result with
' DocumentUpdate as a birth record. btnExit_Click checks the name, saves and closes. The Closing
' handler uses mblnValueChange and DialogResult, which the save and cancel paths set, to decide
' whether the form may close.
Imports System.ComponentModel
Imports DataControls.clsConstant
Imports CDBNameSpace
Imports CBLDoc.CGlobals

Partial Public Class frmBirthDetail
    Inherits System.Windows.Forms.Form

#Region " Class Variables "

#Region "Page Level Variables"

#End Region

#End Region

    'Copy data from structure to form
    Private Sub FormDataFillCopy(ByVal iPFLDocument As CBLDoc.PeopleFileLinkDocument)
        ' Each combo gets the stored ID, or Nothing when the ID equals Nothing. If the ID is a
        ' numeric type, that test is true for 0, so a zero ID becomes Nothing rather than a list
        ' value. IIf evaluates both branches and returns Object, so the property is read twice and
        ' converted when it is assigned.
        cboOccupation_Mother.SelectedValue = IIf(iPFLDocument.Occupation_MotherID = Nothing, Nothing, iPFLDocument.Occupation_MotherID)
        cboState_Mather.SelectedValue = IIf(iPFLDocument.State_MatherID = Nothing, Nothing, iPFLDocument.State_MatherID)
        cboParish_Mather.SelectedValue = IIf(iPFLDocument.Parish_MatherID = Nothing, Nothing, iPFLDocument.Parish_MatherID)
        cboCounty_Mather.SelectedValue = IIf(iPFLDocument.County_MatherID = Nothing, Nothing, iPFLDocument.County_MatherID)
        cboTownShip_Mather.SelectedValue = IIf(iPFLDocument.TownShip_MatherID = Nothing, Nothing, iPFLDocument.TownShip_MatherID)
        cboCity_Mather.SelectedValue = IIf(iPFLDocument.City_MatherID = Nothing, Nothing, iPFLDocument.City_MatherID)
        cboCountry_Mather.SelectedValue = IIf(iPFLDocument.Country_MatherID = Nothing, Nothing, iPFLDocument.Country_MatherID)
        cboStreet_Mather.SelectedValue = IIf(iPFLDocument.Street_MatherID = Nothing, Nothing, iPFLDocument.Street_MatherID)
        cboName5.SelectedValue = IIf(iPFLDocument.PhysicianID = Nothing, Nothing, iPFLDocument.PhysicianID)
        cboName6.SelectedValue = IIf(iPFLDocument.InformantID = Nothing, Nothing, iPFLDocument.InformantID)
        cboName2.SelectedValue = IIf(iPFLDocument.Parents_MotherID = Nothing, Nothing, iPFLDocument.Parents_MotherID)
        cboName1.SelectedValue = IIf(iPFLDocument.ParentsID = Nothing, Nothing, iPFLDocument.ParentsID)
        cboOccupation_Father.SelectedValue = IIf(iPFLDocument.Occupation_FatherID = Nothing, Nothing, iPFLDocument.Occupation_FatherID)
        cboRole.SelectedValue = IIf(iPFLDocument.RoleID = Nothing, Nothing, iPFLDocument.RoleID)
        cboPlace.SelectedValue = IIf(iPFLDocument.PlaceID = Nothing, Nothing, iPFLDocument.PlaceID)
        cboState_Father.SelectedValue = IIf(iPFLDocument.State_FatherID = Nothing, Nothing, iPFLDocument.State_FatherID)
        cboParish_Father.SelectedValue = IIf(iPFLDocument.Parish_FatherID = Nothing, Nothing, iPFLDocument.Parish_FatherID)
        cboCity_Father.SelectedValue = IIf(iPFLDocument.City_FatherID = Nothing, Nothing, iPFLDocument.City_FatherID)
        cboTownShip_Father.SelectedValue = IIf(iPFLDocument.TownShip_FatherID = Nothing, Nothing, iPFLDocument.TownShip_FatherID)
        cboCounty_Father.SelectedValue = IIf(iPFLDocument.County_FatherID = Nothing, Nothing, iPFLDocument.County_FatherID)
        cboCountry_Father.SelectedValue = IIf(iPFLDocument.Country_FatherID = Nothing, Nothing, iPFLDocument.Country_FatherID)
        cboMonth.SelectedValue = IIf(iPFLDocument.MonthID = Nothing, Nothing, iPFLDocument.MonthID)
        cboSurname.SelectedValue = IIf(iPFLDocument.SurnameID = Nothing, Nothing, iPFLDocument.SurnameID)
        ' StreetID is compared with 0 directly, which pairs with FormDataGet storing 0, not
        ' Nothing, for an empty street.
        cboStreetName.SelectedValue = IIf(iPFLDocument.StreetID = 0, Nothing, iPFLDocument.StreetID)

        ' The free-text fields are copied as they stand; of these, only Page is trimmed.
        txtStreetNumber.Text = iPFLDocument.StreetNo
        txtStillborn.Text = iPFLDocument.Stillborn
        txtDead.Text = iPFLDocument.Dead
        txtMIndustry.Text = iPFLDocument.MIndustry
        txtMAge.Text = iPFLDocument.MAge
        txtMColor.Text = iPFLDocument.MColor
        txtFColor.Text = iPFLDocument.FColor
        txtMotherStreetNo.Text = iPFLDocument.MotherStreetNo
        txtBirthOrder.Text = iPFLDocument.BirthOrder
        txtNoborn.Text = iPFLDocument.Noborn
        txtTime.Text = iPFLDocument.Time
        txtIndustry.Text = iPFLDocument.Industry
        txtPhysadd.Text = iPFLDocument.Physadd
        txtInformantadd.Text = iPFLDocument.Informantadd
        txtMBirthPlace.Text = iPFLDocument.MBirthPlace
        txtFBirthPlace.Text = iPFLDocument.FBirthPlace
        txtLiving.Text = iPFLDocument.Living
        txtColor.Text = iPFLDocument.Color
        txtYear.Text = iPFLDocument.Year
        txtDay.Text = iPFLDocument.Day
        txtAge.Text = iPFLDocument.Age
        txtSex.Text = iPFLDocument.Sex
        txtRemarks.Text = iPFLDocument.Remarks
        ' Trim strips the spaces around the stored page, so the text box shows it without the
        ' padding FormDataGet may add.
        txtPage.Text = iPFLDocument.Page.Trim
        chkLegitimate.Checked = iPFLDocument.Legitimate
    End Sub

    'Copy data from form to structure
    Private Sub FormDataGet()
        ' An empty combo text stores Nothing whatever SelectedValue holds. Otherwise SelectedValue
        ' is stored, so text typed without matching a list item gives whatever SelectedValue then
        ' returns, possibly Nothing. For example, cboRole cleared to "" sets RoleID to Nothing.
        mudtPFLDocument.OccupationID = IIf(cboOccupation_Father.Text.Length = 0, Nothing, cboOccupation_Father.SelectedValue)
        mudtPFLDocument.StateID = IIf(cboState_Father.Text.Length = 0, Nothing, cboState_Father.SelectedValue)
        mudtPFLDocument.ParishID = IIf(cboParish_Father.Text.Length = 0, Nothing, cboParish_Father.SelectedValue)
        mudtPFLDocument.CityID = IIf(cboCity_Father.Text.Length = 0, Nothing, cboCity_Father.SelectedValue)
        mudtPFLDocument.TownShipID = IIf(cboTownShip_Father.Text.Length = 0, Nothing, cboTownShip_Father.SelectedValue)
        mudtPFLDocument.CountyID = IIf(cboCounty_Father.Text.Length = 0, Nothing, cboCounty_Father.SelectedValue)
        mudtPFLDocument.CountryID = IIf(cboCountry_Father.Text.Length = 0, Nothing, cboCountry_Father.SelectedValue)
        mudtPFLDocument.Occupation_MotherID = IIf(cboOccupation_Mother.Text.Length = 0, Nothing, cboOccupation_Mother.SelectedValue)
        mudtPFLDocument.State_MatherID = IIf(cboState_Mather.Text.Length = 0, Nothing, cboState_Mather.SelectedValue)
        mudtPFLDocument.Parish_MatherID = IIf(cboParish_Mather.Text.Length = 0, Nothing, cboParish_Mather.SelectedValue)
        mudtPFLDocument.County_MatherID = IIf(cboCounty_Mather.Text.Length = 0, Nothing, cboCounty_Mather.SelectedValue)
        mudtPFLDocument.TownShip_MatherID = IIf(cboTownShip_Mather.Text.Length = 0, Nothing, cboTownShip_Mather.SelectedValue)
        mudtPFLDocument.City_MatherID = IIf(cboCity_Mather.Text.Length = 0, Nothing, cboCity_Mather.SelectedValue)
        mudtPFLDocument.Country_MatherID = IIf(cboCountry_Mather.Text.Length = 0, Nothing, cboCountry_Mather.SelectedValue)
        mudtPFLDocument.PhysicianID = IIf(cboName5.Text.Length = 0, Nothing, cboName5.SelectedValue)
        mudtPFLDocument.InformantID = IIf(cboName6.Text.Length = 0, Nothing, cboName6.SelectedValue)
        mudtPFLDocument.Parents_MotherID = IIf(cboName2.Text.Length = 0, Nothing, cboName2.SelectedValue)
        mudtPFLDocument.ParentsID = IIf(cboName1.Text.Length = 0, Nothing, cboName1.SelectedValue)
        mudtPFLDocument.RoleID = IIf(cboRole.Text.Length = 0, Nothing, cboRole.SelectedValue)
        mudtPFLDocument.PlaceID = IIf(cboPlace.Text.Length = 0, Nothing, cboPlace.SelectedValue)
        mudtPFLDocument.MonthID = IIf(cboMonth.Text.Length = 0, Nothing, cboMonth.SelectedValue)
        mudtPFLDocument.GivenID = IIf(cboGiven.Text.Length = 0, Nothing, cboGiven.SelectedValue)
        mudtPFLDocument.SurnameID = IIf(cboSurname.Text.Length = 0, Nothing, cboSurname.SelectedValue)
        ' The names are taken from the combo text, not the list, so a typed surname reaches the
        ' structure even when SurnameID ends up Nothing.
        mudtPFLDocument.Surname = cboSurname.Text
        mudtPFLDocument.GivenName = cboGiven.Text
        ' The two street IDs fall back to 0 instead of Nothing.
        mudtPFLDocument.StreetID = IIf(cboStreetName.Text.Length = 0, 0, cboStreetName.SelectedValue)
        mudtPFLDocument.Street_MatherID = IIf(cboStreet_Mather.Text.Length = 0, 0, cboStreet_Mather.SelectedValue)
        mudtPFLDocument.StreetNo = txtStreetNumber.Text
        mudtPFLDocument.Stillborn = txtStillborn.Text
        mudtPFLDocument.Dead = txtDead.Text
        mudtPFLDocument.MIndustry = txtMIndustry.Text
        mudtPFLDocument.MAge = txtMAge.Text
        mudtPFLDocument.MColor = txtMColor.Text
        mudtPFLDocument.FColor = txtFColor.Text
        mudtPFLDocument.MotherStreetNo = txtMotherStreetNo.Text
        mudtPFLDocument.BirthOrder = txtBirthOrder.Text
        mudtPFLDocument.Noborn = txtNoborn.Text
        mudtPFLDocument.Time = txtTime.Text
        mudtPFLDocument.Industry = txtIndustry.Text
        mudtPFLDocument.Physadd = txtPhysadd.Text
        mudtPFLDocument.Informantadd = txtInformantadd.Text
        mudtPFLDocument.MBirthPlace = txtMBirthPlace.Text
        mudtPFLDocument.FBirthPlace = txtFBirthPlace.Text
        mudtPFLDocument.Living = txtLiving.Text
        mudtPFLDocument.Color = txtColor.Text
        mudtPFLDocument.Year = txtYear.Text
        mudtPFLDocument.Day = txtDay.Text
        mudtPFLDocument.Age = txtAge.Text
        mudtPFLDocument.Sex = txtSex.Text
        mudtPFLDocument.Remarks = txtRemarks.Text
        ' The page text is passed through PaddedStr with 5 before it is stored.
        mudtPFLDocument.Page = PaddedStr(txtPage.Text, 5)
        mudtPFLDocument.Legitimate = chkLegitimate.Checked
        mudtPFLDocument.Primary = chkPrimary.Checked

        ' The update stamp depends on MCommon.IsFormDataFilled(Me). When it is true, the stamp is
        ' today's date with the time dropped, plus the current user name; when it is false,
        ' GetDefDate() and an empty user name are used.
        If MCommon.IsFormDataFilled(Me) Then
            mudtPFLDocument.UpdateDate = Now.Date
            mudtPFLDocument.UpdatedBy = MCommon.gstrUserName
        Else
            mudtPFLDocument.UpdateDate = GetDefDate()
            mudtPFLDocument.UpdatedBy = ""
        End If

    End Sub

    ''' <summary>
    ''' Save the data and close the form with no need to check for data changes
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
        ' And does not short-circuit, so all three parts are evaluated. Setting DialogResult to
        ' None keeps a modal form open. This check sits before the Try, so Me.Close in the Finally
        ' block does not run.
        If mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
            MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            DialogResult = DialogResult.None
            Exit Sub
        End If

        Try
            ' A failed save sets DialogResult to None inside DataFromFormSaved. The next line
            ' therefore sets OK only when the save left a result in place.
            DataFromFormSaved()
            If Me.DialogResult <> DialogResult.None Then Me.DialogResult = DialogResult.OK

        Catch oExcept As Exception
            ' The message names the type and method where the exception was raised, taken from
            ' TargetSite.
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbNewLine & _
                    "Description: " & oExcept.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "Error")
        Finally
            ' Close runs after every save attempt, including a failed one. The Closing handler
            ' then prompts because mblnValueChange is still True.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Form has been requested to be closed; keep it open if the data needs saving or the person is not identified
    ''' </summary>
    Private Sub frmDocumentDetail_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing

        Try
            ' mblnValueChange is False after a successful save or after Cancel, so the prompt
            ' appears only when edits are still pending.
            If mblnValueChange Then
                ' Answering Yes cancels the close so the user can save from the form. Answering No
                ' lets the form close without saving.
                If MsgBox("You have got unsaved data in the form." & vbNewLine & "Would you like to save data?", MsgBoxStyle.YesNo, "Attention!") = MsgBoxResult.Yes Then
                    e.Cancel = True
                End If
            End If

            ' This runs only when DialogResult is OK. Ok checks the name before it saves. Either a
            ' surname or a given name is enough to pass.
            If DialogResult = Windows.Forms.DialogResult.OK And mbRequireName And cboSurname.Text.Trim = String.Empty And cboGiven.Text.Trim = String.Empty Then
                MessageBox.Show("A surname or given name must be entered to identify this person.", "Data Entry Issue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If
            ' AddHandlerToComboEditBox is called with False only when the close is going ahead. It
            ' is not called when either check above cancels the close.
            If Not e.Cancel Then AddHandlerToComboEditBox(Me, False)
        Catch oExcept As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbNewLine & _
                    "Description: " & oExcept.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Exit without saving any change to the structure.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Clearing the flag stops the Closing handler from asking about unsaved data.
        ' mudtPFLDocument is left as it was.
        mblnValueChange = False
        'The caller will decide what to do with the structure
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save data in the form and notify the caller that there is no need to re-use the caller form
    ''' if user wants to "ADD" the document.  This form can be closed and reopened.
    ''' </summary>
    Private Sub DataFromFormSaved()
        Try
            ' A new CBLDoc instance is created on every save.
            Dim oCDB As New CBLDoc()
            Dim ilngDocID As Integer

            'Move data from form to structure
            FormDataGet()
            ' FormDataGet must run first, because DocumentUpdate receives mudtPFLDocument as it
            ' stands at this point.
            ilngDocID = oCDB.DocumentUpdate(CBLDoc.DocTypeEnum.dtBirthRecord, mudtPFLDocument)
            ' The flag is cleared only after DocumentUpdate returns without an exception.
            mblnValueChange = False
        Catch oExcept As Exception
            ' Errors from FormDataGet or DocumentUpdate end here. DialogResult is then cleared
            ' and mblnValueChange keeps its earlier value.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbNewLine & _
                    "Description: " & oExcept.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "Error")
        End Try
    End Sub

End Class

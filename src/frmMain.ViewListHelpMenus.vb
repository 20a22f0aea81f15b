' Event handlers for the main form's menus and F1 key: switching the main view, editing options
' and lookup lists, opening a report, help and web pages, and entering a serial number and
' registering. The view and list handlers turn the clicked item's caption into an enum value, then
' pass it to one shared routine (CreateView or the dictionaries dialog). State is shared through
' globals: the serial handler sets gblnSerialMode, and the registration handler proceeds only when
' it is Valid, so a serial must be entered before registering. Every handler reports any exception
' in the same message box, giving the failing method and the message.
Imports System.Runtime.InteropServices
Imports System.IO
Imports Janus.Windows.ExplorerBar
Imports Clooz.CBLCommon.enmViewTypes

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

#Region "   Declarations"

#Region " Update Declarations "
#End Region

#End Region

#Region "   Properties"
#End Region

#Region "   Public Subs and Functions"
#End Region

#Region "   Private Subs and Functions"
    ''' <summary>
    ''' One handler serves every view menu item. It identifies the item by its caption text, not by
    ''' which control raised the event, so renaming a caption without updating the matching Case
    ''' breaks that item.
    ''' </summary>
    Private Sub mnuClooz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuClooz_AllCensuses.Click, _
    mnuClooz_Buildings.Click, _
    mnuClooz_Businesses.Click, _
    mnuClooz_CensusSubst.Click, _
    mnuClooz_Documents.Click, _
    mnuClooz_French.Click, _
    mnuClooz_German.Click, _
    mnuClooz_Images.Click, _
    mnuClooz_Irish.Click, _
    mnuClooz_Norwegian.Click, _
    mnuClooz_Research.Click, _
    mnuClooz_Canadian.Click, _
    mnuClooz_Sources.Click, _
    mnuClooz_People.Click, _
    mnuClooz_Repositories.Click, _
    mnuClooz_UK.Click, _
    mnuClooz_US.Click
        ' If the caption matches no Case, eView keeps its default enum value, and that value is
        ' still passed to CreateView.
        Dim eView As CBLCommon.enmViewTypes

        'set as variable if you cant select the item. There is no other way to test when events collapse
        If mbUpdatePopupOpen And Not mbUpdateStarted Then
            ' A view click while the update popup is open and no update has started sets the popup
            ' to auto-hide after 10 seconds. Clearing the flag means later clicks do not reset the
            ' delay.
            UpdateDisplay1.AutoHideDelaySeconds = 10
            mbUpdatePopupOpen = False
        End If

        Try
            ' Every explorer bar group is collapsed first, so only the group for the chosen view
            ' is left expanded by the Select below.
            For Each expGroup As ExplorerBarGroup In expBar.Groups
                If expGroup.Expanded Then
                    expGroup.Expanded = False
                End If
            Next

            ' The caption is read late-bound from sender, and "&" is removed so mnemonic markers
            ' do not affect the match; for example "&People" becomes "People". Each Case sets the
            ' view type and expands the explorer group whose key constant matches it.
            Select Case sender.text.replace("&", "")
                Case "All Censuses"
                    eView = vtAllCensuses
                    expBar.Groups.Item(EXP_GROUP_KEY_ALL_CENSUSES).Expanded = True
                Case "Buildings"
                    eView = vtBuildings
                    expBar.Groups.Item(EXP_GROUP_KEY_BUILDINGS).Expanded = True
                Case "Businesses"
                    eView = vtBusinesses
                    expBar.Groups.Item(EXP_GROUP_KEY_BUSINESSES).Expanded = True
                Case "Canadian Censuses"
                    eView = vtCANCensuses
                    expBar.Groups.Item(EXP_GROUP_KEY_CAN_CENSUSES).Expanded = True
                Case "Census Substitutes"
                    eView = vtCensusSubst
                    expBar.Groups.Item(EXP_GROUP_KEY_CENSUS_SUBST).Expanded = True
                Case "Documents"
                    eView = vtDocuments
                    expBar.Groups.Item(EXP_GROUP_KEY_DOCUMENTS).Expanded = True
                Case "French Censuses"
                    eView = vtFRCensuses
                    expBar.Groups.Item(EXP_GROUP_KEY_FR_CENSUSES).Expanded = True
                Case "German Censuses"
                    eView = vtGRCensuses
                    expBar.Groups.Item(EXP_GROUP_KEY_GR_CENSUSES).Expanded = True
                Case "Images"
                    eView = vtImages
                    expBar.Groups.Item(EXP_GROUP_KEY_IMAGES).Expanded = True
                Case "Irish Censuses"
                    eView = vtIRCensuses
                    expBar.Groups.Item(EXP_GROUP_KEY_IR_CENSUSES).Expanded = True
                Case "Norwegian Censuses"
                    eView = vtNRWCensuses
                    expBar.Groups.Item(EXP_GROUP_KEY_NRW_CENSUSES).Expanded = True
                Case "People"
                    eView = vtPeople
                    expBar.Groups.Item(EXP_GROUP_KEY_PEOPLE).Expanded = True
                Case "Research Logs"
                    eView = vtResearch
                    expBar.Groups.Item(EXP_GROUP_KEY_RESEARCH).Expanded = True
                Case "Sources"
                    eView = vtSources
                    expBar.Groups.Item(EXP_GROUP_KEY_SOURCES).Expanded = True
                Case "U.K. Censuses"
                    eView = vtUKCensuses
                    expBar.Groups.Item(EXP_GROUP_KEY_UK_CENSUSES).Expanded = True
                Case "U.S. Censuses"
                    eView = vtUSCensuses
                    expBar.Groups.Item(EXP_GROUP_KEY_US_CENSUSES).Expanded = True
                Case "Repositories"
                    eView = vtRepository
                    expBar.Groups.Item(EXP_GROUP_KEY_REPOSITORY).Expanded = True
            End Select

            ' Runs once for every click, after the explorer bar is updated, with whichever view
            ' type the Select chose.
            Call CreateView(eView)

        Catch ex As Exception
            ' The error text names the type and method where the exception was thrown, taken from
            ' TargetSite, followed by the exception message. Every handler in this file uses the
            ' same format.
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub mnuEditOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditOptions.Click
        'displays the options form
        Try
            ' The user name and save-layout setting are copied before the dialog opens so the
            ' values it leaves in the globals can be compared afterwards.
            Dim frmNewOptions As New frmOptions, strUserName As String, bSaveLayout As Boolean

            strUserName = gstrUserName
            bSaveLayout = gbSaveLayoutonExit
            ' ShowDialog blocks until the options form closes, so the globals read below already
            ' hold whatever the user saved.
            Call frmNewOptions.ShowDialog()

            If strUserName <> gstrUserName Then
            End If

            'If the user chose not to save the layout on exit (in Preferences) then
            'shut down the application.
            If bSaveLayout AndAlso Not gbSaveLayoutonExit Then
                ' The handler returns after Close, so SetExplorerVisibility and ReloadMRUList
                ' below do not run on the closing form.
                Me.Close()
                Exit Sub
            End If

            'Check to see if the settings for explorer bar visibility options have changed
            Call SetExplorerVisibility()

            'Checks to see if the settings for Most Recently Used options have changed
            Call ReloadMRUList()


        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub mnuList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        mnuEdit_Lists_Cities.Click, _
        mnuEdit_Lists_Counties.Click, _
        mnuEdit_Lists_Countries.Click, _
        mnuEdit_Lists_Districts.Click, _
        mnuEdit_Lists_Establishments.Click, _
        mnuEdit_Lists_Events.Click, _
        mnuEdit_Lists_Farms.Click, _
        mnuEdit_Lists_GivenNames.Click, _
        mnuEdit_Lists_Locations.Click, _
        mnuEdit_Lists_Names.Click, _
        mnuEdit_Lists_Nationalities.Click, _
        mnuEdit_Lists_Occupations.Click, _
        mnuEdit_Lists_Parishes.Click, _
        mnuEdit_Lists_Places.Click, _
        mnuEdit_Lists_Religions.Click, _
        mnuEdit_Lists_Repositories.Click, _
        mnuEdit_Lists_Roles.Click, _
        mnuEdit_Lists_Relationships.Click, _
        mnuEdit_Lists_States.Click, _
        mnuEdit_Lists_Streets.Click, _
        mnuEdit_Lists_Subjects.Click, _
        mnuEdit_Lists_Surnames.Click, _
        mnuEdit_Lists_Townships.Click, _
        mnuEdit_Lists_Types.Click, _
        mnuEdit_Lists_Villages.Click

        'displays the dictionaries form
        Dim dlgNewDictionary As frmDictionaries
        ' Set from the menu caption below and passed to the dictionaries dialog to choose which
        ' list it edits.
        Dim eMode As CBLDictionary.DictionaryModesEnum

        ' Unlike the view handler, this Select compares the raw caption without removing "&", so
        ' captions must match the Case strings exactly.
        Try
            'Setup the mode being requested
            Select Case sender.text
                Case "Cities"
                    eMode = CBLDictionary.DictionaryModesEnum.dmCities
                Case "Counties"
                    eMode = CBLDictionary.DictionaryModesEnum.dmCounty
                Case "Countries"
                    eMode = CBLDictionary.DictionaryModesEnum.dmCountry
                Case "Districts"
                    eMode = CBLDictionary.DictionaryModesEnum.dmDistrict
                Case "Establishments"
                    eMode = CBLDictionary.DictionaryModesEnum.dmEstablishment
                Case "Events"
                    eMode = CBLDictionary.DictionaryModesEnum.dmEvent
                Case "Farms"
                    eMode = CBLDictionary.DictionaryModesEnum.dmFarm
                Case "Given Names"
                    eMode = CBLDictionary.DictionaryModesEnum.dmGiven
                Case "Locations"
                    eMode = CBLDictionary.DictionaryModesEnum.dmLocation
                Case "Names"
                    eMode = CBLDictionary.DictionaryModesEnum.dmName
                Case "Nationalities"
                    eMode = CBLDictionary.DictionaryModesEnum.dmNationality
                Case "Occupations"
                    eMode = CBLDictionary.DictionaryModesEnum.dmOccupation
                Case "Parishes"
                    eMode = CBLDictionary.DictionaryModesEnum.dmParish
                Case "Places"
                    eMode = CBLDictionary.DictionaryModesEnum.dmPlace
                Case "Religions"
                    eMode = CBLDictionary.DictionaryModesEnum.dmReligion
                Case "Repositories"
                    eMode = CBLDictionary.DictionaryModesEnum.dmRepository
                Case "Relationships"
                    eMode = CBLDictionary.DictionaryModesEnum.dmRelationship
                Case "Roles"
                    eMode = CBLDictionary.DictionaryModesEnum.dmRole
                Case "States"
                    eMode = CBLDictionary.DictionaryModesEnum.dmState
                Case "Streets"
                    eMode = CBLDictionary.DictionaryModesEnum.dmStreet
                Case "Subjects"
                    eMode = CBLDictionary.DictionaryModesEnum.dmSubject
                Case "Surnames"
                    eMode = CBLDictionary.DictionaryModesEnum.dmSurname
                Case "Townships"
                    eMode = CBLDictionary.DictionaryModesEnum.dmTownship
                Case "Types"
                    eMode = CBLDictionary.DictionaryModesEnum.dmType
                Case "Villages"
                    eMode = CBLDictionary.DictionaryModesEnum.dmVillage
                Case "ItemTypes"
                    eMode = CBLDictionary.DictionaryModesEnum.dmItemType
                Case "Media Types"
                    eMode = CBLDictionary.DictionaryModesEnum.dmMediaType
                Case Else
                    ' Any caption not listed breaks into an attached debugger. Execution then
                    ' continues and opens the dialog with eMode at its default value.
                    System.Diagnostics.Debugger.Break()
            End Select

            ' A new dialog is created for each click and shown modally in the selected mode, so
            ' each list is edited in its own session.
            dlgNewDictionary = New frmDictionaries
            Call dlgNewDictionary.ShowModal(eMode)
            Exit Sub
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub mnuReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReport.Click
        Try
            ' A new report object is created for each click.
            Dim frmNewReport As New CCrystalReport

            ' The report receives the connection string of the shared data access object, so it
            ' reads the same database as the rest of the application, with -1 as its second
            ' argument.
            Call frmNewReport.ShowReport(gclsDAClooz.Connection.ConnectionString, -1)

        Catch eX As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & eX.TargetSite.ReflectedType.Name & "." & eX.TargetSite.Name & vbNewLine & _
                    "Description: " & eX.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub mnuHelp_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_Help.Click
        'allows the user access to the help file
        Try
            ' The help file is expected in the application's startup folder; the path is built by
            ' plain concatenation with a backslash.
            C1DynamicHelp1.HelpSource = Application.StartupPath + "\Clooz3.chm"
            ' The help opens in an external window on its Contents tab.
            C1DynamicHelp1.ShowExternalHelp(C1.Win.C1DynamicHelp.HelpTab.Contents)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub mnuHelp_Website_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_Website.Click
        'displays the clooz website
        Try
            ' The website address constant is handed to DisplayImage, the same routine the support
            ' item uses for its address; any exception it raises is shown by the Catch.
            DisplayImage(URL_CLOOZ_WEBSITE)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub mnuHelp_KB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_KB.Click
        'displays the clooz knowledge base
        Try
            ' Same approach as the website item, using the knowledge base address constant.
            DisplayImage(URL_CLOOZ_KB)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub mnuHelp_Support_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_Support.Click
        'brings an email task to set support
        Try
            ' DisplayImage hands the mailto URI to the system's opener, which opens the default
            ' mail client. If no handler is registered, it throws and the Catch reports it.
            DisplayImage(URL_CLOOZ_SUPPORT)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub mnuHelp_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_About.Click
        'displays the about dialog box
        Try
            ' A new About form is created and shown modally for each click.
            Dim frmAboutBox As New frmAbout
            Call frmAboutBox.ShowDialog()
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub mnuHelp_Serial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_Serial.Click
        'Allows serial number entry
        Try
            ' bOK holds the result of the registration check and is used only in the non-demo
            ' branch.
            Dim dlg As New frmSerial, bOK As Boolean

            ' The serial dialog is modal; ISClosedOK is read only after it returns, so cancelling
            ' skips all mode changes.
            dlg.ShowDialog()

            If dlg.ISClosedOK Then
                ' A serial starting with "D" (for example "D1234") only sets demonstration mode.
                ' gblnShowEnterSerial is left as is and the serial menu item stays visible.
                If dlg.SerialNumber.StartsWith("D") Then
                    'if its a demo serial number then display the demo message on restarting.
                    gblnSerialMode = frmDemo.CheckActionType.Demonstration
                Else
                    'If its a valid serial number then check it against the internal registration record of stored serial numbers.
                    gblnShowEnterSerial = False
                    ' Valid mode is set before CheckRegistration runs, so the mode is Valid
                    ' whether or not the check succeeds. The registration menu handler below
                    ' depends on that mode.
                    gblnSerialMode = frmDemo.CheckActionType.Valid
                    ' CheckRegistration decides whether this serial is already on record. True
                    ' shows a confirmation; False opens the registration form.
                    bOK = CheckRegistration()

                    If bOK Then
                        'is listed
                        MessageBox.Show("You are licensed to use Clooz 3, no further registration is required.", "License Confirmation", MessageBoxButtons.OK, MessageBoxIcon.None)
                    Else
                        'serial is not registered on this machine since it was not stored in CheckRegistration
                        'This is most common on install as this button is not initially visible after an install
                        Dim objRegForm As New frmRegistration()
                        ' The registration form is modal, so the serial menu item is hidden only
                        ' after it closes.
                        objRegForm.ShowDialog()
                    End If
                    ' For any non-demo serial the menu item is hidden, whatever CheckRegistration
                    ' returned.
                    mnuHelp_Serial.Visible = False

                End If
            End If
            ' Reached after both OK and cancelled outcomes unless an exception occurred earlier.
            Call dlg.Close()
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the registration page in the default browser and records a Registered flag in the
    ''' saved settings.
    ''' </summary>
    Private Sub mnuHelp_Reg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_Reg.Click
        Try
            ' The guard rejects every mode except Valid, including Demonstration, so a non-demo
            ' serial must be entered first through the serial menu item.
            If Not gblnSerialMode = frmDemo.CheckActionType.Valid Then
                MessageBox.Show("Enter your serial number before registering.", "Serial Number Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Dim procBrowser As New Process()
            ' getDefaultBrowser supplies the executable to start, and the registration page
            ' address is passed to it as its command-line argument.
            procBrowser.StartInfo.FileName = getDefaultBrowser()
            procBrowser.StartInfo.Arguments = "http://www.genealogy-software.example/register/register.htm"
            procBrowser.Start()
            ' The flag is set as soon as the browser process has started, so it records that the
            ' page was opened, not that registration was finished. If Start throws, the flag stays
            ' unchanged.
            ghtSettings("Registered") = "True"
            ' Writes the whole settings table out so the Registered flag persists after the
            ' application closes.
            SettingsSave(ghtSettings)

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
                    "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Routes the F1 key to the same routine as the Help menu item.
    ''' </summary>
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Only F1 is handled; all other keys pass through with no action here.
        If e.KeyCode = Keys.F1 Then
            ' mnuHelp is passed as sender and Nothing as the event args. The help handler uses
            ' neither, so the call behaves like a menu click.
            mnuHelp_Help_Click(mnuHelp, Nothing)
        End If
    End Sub
#End Region

End Class

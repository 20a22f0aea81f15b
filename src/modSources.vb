''' <summary>
''' Opens the edit dialog for a source when a DisplaySource event arrives. A private cSourceEvent
''' instance is declared WithEvents, so its DisplaySource event is handled by
''' modSource_DisplaySource. That handler forwards the type and id to OpenSourceForm. OpenSourceForm
''' picks the form class from the source type and places the form at the shared locForm point. It
''' chooses add mode for id -1 and update mode for any other id.
''' </summary>
Module modSources
    'this module handles the source dialogs. It does not handle any of the treelist logic, so it should be easy to call it from there
    Private WithEvents SourceListener As cSourceEvent = New cSourceEvent

    ''' <summary>
    ''' fSource is not read here. Only the type and id are forwarded, and OpenSourceForm builds a
    ''' fresh form instance itself.
    ''' </summary>
    Private Sub modSource_DisplaySource(ByRef fSource As System.Windows.Forms.Form, ByVal SourceType As CBLDoc.DocTypeEnum, ByVal iSourceID As Integer) Handles SourceListener.DisplaySource
        'passed as reference
        'when the treelist displays a source, the actual call comes here
        'this is ref as we have to create a full new form and can't rely on default generated forms
        OpenSourceForm(SourceType, iSourceID)
    End Sub
    ''' <summary>
    ''' This is the start position given to every source form. Nothing in this module assigns it, so
    ''' it stays at the default Point (0, 0). WinForms only uses Location when the form's
    ''' StartPosition is Manual.
    ''' </summary>
    Private locForm As System.Drawing.Point
    ''' <summary>
    ''' Each Case follows the same pattern: create the form, set its Location, then call ShowModal
    ''' with an action chosen from iSourceID. The DocType passed to ShowModal is always the same
    ''' value as the Case label.
    ''' </summary>
    Private Sub OpenSourceForm(ByVal SourceType As CBLDoc.DocTypeEnum, ByVal iSourceID As Integer)
        'this handles the actual form opening
        Select Case SourceType
            Case CBLDoc.DocTypeEnum.dtSourcesBook
                Dim frm As New frmSourceBook
                frm.Location = locForm
                ' -1 marks a source that has not been saved yet. OpenSourceForm(dtSourcesBook, -1)
                ' opens an empty book form in add mode. OpenSourceForm(dtSourcesBook, 17) opens it
                ' in update mode for source 17. The id is passed through unchanged in both calls.
                If iSourceID = -1 Then
                    frm.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesBook, "", iSourceID, True)
                Else
                    frm.ShowModal(frmMain.enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtSourcesBook, "", iSourceID, True)
                End If
            Case CBLDoc.DocTypeEnum.dtSourcesCertificate
                Dim frm As New frmSourceCertificate
                frm.Location = locForm
                If iSourceID = -1 Then
                    frm.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesCertificate, "", iSourceID, True)
                Else
                    frm.ShowModal(frmMain.enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtSourcesCertificate, "", iSourceID, True)
                End If
            ' Documents, images and registers all use frmSourceRegister. Only the DocType argument
            ' tells the form which of the three kinds it is editing.
            Case CBLDoc.DocTypeEnum.dtSourcesDocument
                Dim frm As New frmSourceRegister
                frm.Location = locForm
                If iSourceID = -1 Then
                    frm.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesDocument, "", iSourceID, True)
                Else
                    frm.ShowModal(frmMain.enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtSourcesDocument, "", iSourceID, True)
                End If
            Case CBLDoc.DocTypeEnum.dtSourcesImage
                Dim frm As New frmSourceRegister
                frm.Location = locForm
                If iSourceID = -1 Then
                    frm.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesImage, "", iSourceID, True)
                Else
                    frm.ShowModal(frmMain.enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtSourcesImage, "", iSourceID, True)
                End If
            Case CBLDoc.DocTypeEnum.dtSourcesRegister
                Dim frm As New frmSourceRegister
                frm.Location = locForm
                If iSourceID = -1 Then
                    frm.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesRegister, "", iSourceID, True)
                Else
                    frm.ShowModal(frmMain.enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtSourcesRegister, "", iSourceID, True)
                End If
            Case CBLDoc.DocTypeEnum.dtSourcesJournal
                Dim frm As New frmSourceJournal
                frm.Location = locForm
                If iSourceID = -1 Then
                    frm.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesJournal, "", iSourceID, True)
                Else
                    frm.ShowModal(frmMain.enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtSourcesJournal, "", iSourceID, True)
                End If
            Case CBLDoc.DocTypeEnum.dtSourcesNewspaper
                Dim frm As New frmSourceNewspaper
                frm.Location = locForm
                If iSourceID = -1 Then
                    frm.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesNewspaper, "", iSourceID, True)
                Else
                    frm.ShowModal(frmMain.enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtSourcesNewspaper, "", iSourceID, True)
                End If
            ' Any SourceType without a Case here, including every non-source DocType, leaves the
            ' Select without opening a form.
            Case CBLDoc.DocTypeEnum.dtSourcesWebsite
                Dim frm As New frmSourceWeb
                frm.Location = locForm
                If iSourceID = -1 Then
                    frm.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesWebsite, "", iSourceID, True)
                Else
                    frm.ShowModal(frmMain.enmActionTypes.atUpdate, CBLDoc.DocTypeEnum.dtSourcesWebsite, "", iSourceID, True)
                End If
        End Select
    End Sub
End Module

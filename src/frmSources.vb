' A modal picker in which the user chooses a kind of source with radio buttons and then opens the
' matching add-source form. ShowModal resets the stored ID, shows the dialog, and returns
' mintSourceID through its ByRef argument once the dialog has closed. btnCreate_Click turns the
' checked radio button into a document type, and OpenSourceForm opens that type's form with
' mintSourceID. The picker then closes itself.
Imports System

Public Class frmSources
   Inherits System.Windows.Forms.Form
   ''' <summary>
   ''' Holds the ID that ShowModal hands back to its caller, with -1 meaning none. It is passed to
   ''' each child form's ShowModal, and the caller receives whatever it holds when this dialog
   ''' closes.
   ''' </summary>
   Private mintSourceID As Integer = -1
   Public Overloads Sub ShowModal(Optional ByRef SourceID As Integer = -1)
      ' Reset before showing, so a value left from an earlier showing of this same instance is not
      ' handed back.
      mintSourceID = -1
      Me.ShowDialog()
      ' Runs only after ShowDialog returns. If the user pressed Cancel, the field was never
      ' changed after the reset, so the caller gets -1.
      SourceID = mintSourceID
   End Sub

   Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
      Me.Close()
   End Sub

   ''' <summary>
   ''' Document, image and register all use frmSourceRegister and are told apart only by the type
   ''' argument. A type not listed here opens nothing.
   ''' </summary>
   Public Sub OpenSourceForm(ByVal SourceType As CBLDoc.DocTypeEnum)
      Select Case SourceType
         Case CBLDoc.DocTypeEnum.dtSourcesBook
            Dim objSourceBook As New frmSourceBook
            objSourceBook.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesBook, "", mintSourceID, True)

         Case CBLDoc.DocTypeEnum.dtSourcesCertificate
            Dim objSourceCertificate As New frmSourceCertificate
            objSourceCertificate.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesCertificate, "", mintSourceID, True)

         Case CBLDoc.DocTypeEnum.dtSourcesDocument
            Dim objSourceDocument As New frmSourceRegister
            objSourceDocument.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesDocument, "", mintSourceID, True)

         Case CBLDoc.DocTypeEnum.dtSourcesImage
            Dim objSourceImage As New frmSourceRegister
            objSourceImage.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesImage, "", mintSourceID, True)

         Case CBLDoc.DocTypeEnum.dtSourcesRegister
            Dim objSourceRegister As New frmSourceRegister
            objSourceRegister.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesRegister, "", mintSourceID, True)

         Case CBLDoc.DocTypeEnum.dtSourcesJournal
            Dim objSourceJournal As New frmSourceJournal
            objSourceJournal.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesJournal, "", mintSourceID, True)

         Case CBLDoc.DocTypeEnum.dtSourcesNewspaper
            Dim objSourceNewspaper As New frmSourceNewspaper
            objSourceNewspaper.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesNewspaper, "", mintSourceID, True)

         Case CBLDoc.DocTypeEnum.dtSourcesWebsite
            Dim objSourceWeb As New frmSourceWeb
            objSourceWeb.ShowModal(frmMain.enmActionTypes.atAdd, CBLDoc.DocTypeEnum.dtSourcesWebsite, "", mintSourceID, True)

      End Select
   End Sub

   Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
      Try
         ' The buttons are tested in this fixed order. If none is checked, no form opens, but the
         ' picker still closes.
         If radBook.Checked = True Then
            OpenSourceForm(CBLDoc.DocTypeEnum.dtSourcesBook)
         ElseIf radCertificate.Checked = True Then
            OpenSourceForm(CBLDoc.DocTypeEnum.dtSourcesCertificate)
         ElseIf radDocument.Checked = True Then
            OpenSourceForm(CBLDoc.DocTypeEnum.dtSourcesDocument)
         ElseIf radImage.Checked = True Then
            OpenSourceForm(CBLDoc.DocTypeEnum.dtSourcesImage)
         ElseIf radJournal.Checked = True Then
            OpenSourceForm(CBLDoc.DocTypeEnum.dtSourcesJournal)
         ElseIf radNewspaper.Checked = True Then
            OpenSourceForm(CBLDoc.DocTypeEnum.dtSourcesNewspaper)
         ElseIf radRegister.Checked = True Then
            OpenSourceForm(CBLDoc.DocTypeEnum.dtSourcesRegister)
         ElseIf radWeb.Checked = True Then
            OpenSourceForm(CBLDoc.DocTypeEnum.dtSourcesWebsite)
         End If
         Me.Close()
      Catch ex As Exception
         ' Close is skipped on this path, so the picker stays open after the message.
         MsgBox("Project Name: CLOOZ." & ControlChars.CrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & ControlChars.CrLf & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
      Finally
      End Try
   End Sub
End Class

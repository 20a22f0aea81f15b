''' <summary>
''' A user control that edits one business record in text boxes and passes button presses to its
''' host as events. Clear blanks the boxes, Fill copies a Business into them, and BusinessGet builds
''' a Business from the current box text. Every button except Cancel raises its event with a fresh
''' BusinessGet result, so the host decides what to do with the record.
''' </summary>
Public Class UBusinessView
    Public Event ClickOK(ByVal Business As CBLBusiness.Business)
    Public Event ClickCancel()
    Public Event ClickDelete(ByVal Business As CBLBusiness.Business)
    Public Event ClickFind(ByVal Business As CBLBusiness.Business)
    Public Event ClickReport(ByVal Business As CBLBusiness.Business)

    Public mblnLocked As Boolean

    Public Sub Clear()
        txtBusinessID.Text = ""
        txtAltID.Text = ""
        txtBusinessName.Text = ""
        txtOwnerName.Text = ""
        txtDateOpened.Text = ""
        txtDateClosed.Text = ""
        txtRemarks.Text = ""
    End Sub

    Public Sub Fill(ByVal Business As CBLBusiness.Business)
        txtBusinessID.Text = Business.BusinessID
        txtAltID.Text = Business.AlternateBusinessID
        txtBusinessName.Text = Business.BusinessName
        txtOwnerName.Text = Business.OwnerName
        txtDateOpened.Text = Business.DateOpened
        txtDateClosed.Text = Business.DateClosed
        txtRemarks.Text = Business.Remarks

    End Sub

    Public Function BusinessGet() As CBLBusiness.Business

        Dim Business As CBLBusiness.Business
        ' Text is copied as typed, with no checks here; validating the date fields is left to
        ' whoever handles the event.
        Business.BusinessID = txtBusinessID.Text
        Business.AlternateBusinessID = txtAltID.Text
        Business.BusinessName = txtBusinessName.Text
        Business.OwnerName = txtOwnerName.Text
        Business.DateOpened = txtDateOpened.Text
        Business.DateClosed = txtDateClosed.Text
        Business.Remarks = txtRemarks.Text
        ' The editor is taken from the global user name. Now.Date has its time cut to midnight, so
        ' every edit on the same day gets the same UpdateDate.
        Business.UpdatedBy = gstrUserName
        Business.UpdateDate = Now.Date
        Return Business

    End Function

    ''' <summary>
    ''' Sets the typing limits once, when the control loads. txtBusinessID gets no limit here.
    ''' </summary>
    Private Sub UPerson_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtAltID.MaxLength = 50
        txtBusinessName.MaxLength = 255
        txtOwnerName.MaxLength = 255
        txtDateOpened.MaxLength = 50
        txtDateClosed.MaxLength = 50
        txtRemarks.MaxLength = 65535

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        RaiseEvent ClickDelete(BusinessGet())

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        RaiseEvent ClickOK(BusinessGet())

    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click

        RaiseEvent ClickFind(BusinessGet())

    End Sub

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent ClickCancel()
    End Sub

    Private Sub butReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReport.Click

        RaiseEvent ClickReport(BusinessGet())

    End Sub
End Class

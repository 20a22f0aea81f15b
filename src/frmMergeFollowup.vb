''' <summary>
''' Asks the user how to finish a merge, or a cloning operation after SetforSplit, and reports the
''' choice through MergeResult. Each option's Click handler stores its ActionType in mResult and
''' enables Proceed. Proceed only closes the form, so the caller reads MergeResult once the form is
''' gone.
''' </summary>
Public Class frmMergeFollowup

    Public Enum ActionType
        Abort
        Save
        Back
    End Enum

    ''' <summary>
    ''' Holds the last option chosen, and is Back until the user clicks another option.
    ''' </summary>
    Private mResult As ActionType
    Public ReadOnly Property MergeResult() As ActionType
        Get
            Return mResult
        End Get

    End Property

    Private Sub btnProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProceed.Click
        ' The checked branches do nothing because each option's Click handler has already stored
        ' the result.
        If radAbort.Checked Then  'do nothing here
        ElseIf radReturn.Checked Then
        ElseIf radSave.Checked Then
        Else
            ' With no option checked the warning is shown, but the form still closes and
            ' MergeResult keeps its last value.
            MessageBox.Show("You must select one of the options.", "No selection made", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Relabels the prompt, options and caption for cloning, while each ActionType keeps the same
    ''' meaning.
    ''' </summary>
    Public Sub SetforSplit()
        Label1.Text = "Please confirm your request to clone the data for an existing person."
        radReturn.Text = "Continue to review the cloned data (return to previous form)."
        radAbort.Text = "Cancel the cloning operaiton.  Delete this new person."
        radSave.Text = "Save this new (cloned) person."
        Me.Text = "Completion of Cloning"
    End Sub

    Private Sub radReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radReturn.Click
        btnProceed.Enabled = True
        mResult = ActionType.Back
    End Sub

    Private Sub radAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAbort.Click
        btnProceed.Enabled = True
        mResult = ActionType.Abort
    End Sub

    Private Sub radSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSave.Click
        btnProceed.Enabled = True
        mResult = ActionType.Save
    End Sub

    Private Sub MergeFollowup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Checked in code does not raise the Click handlers, so mResult is set to Back
        ' directly.
        radReturn.Checked = True
        mResult = ActionType.Back
        radSave.Checked = False
        radAbort.Checked = False
    End Sub
End Class

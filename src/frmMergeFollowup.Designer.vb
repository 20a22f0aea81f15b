<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMergeFollowup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpBox = New Janus.Windows.EditControls.UIGroupBox
        Me.radSave = New Janus.Windows.EditControls.UIRadioButton
        Me.radAbort = New Janus.Windows.EditControls.UIRadioButton
        Me.radReturn = New Janus.Windows.EditControls.UIRadioButton
        Me.btnProceed = New Janus.Windows.EditControls.UIButton
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.grpBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(29, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(448, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Please confirm your request to merge the records of several persons."
        '
        'grpBox
        '
        Me.grpBox.Controls.Add(Me.Label2)
        Me.grpBox.Controls.Add(Me.radSave)
        Me.grpBox.Controls.Add(Me.radAbort)
        Me.grpBox.Controls.Add(Me.radReturn)
        Me.grpBox.Location = New System.Drawing.Point(12, 52)
        Me.grpBox.Name = "grpBox"
        Me.grpBox.Size = New System.Drawing.Size(483, 134)
        Me.grpBox.TabIndex = 1
        Me.grpBox.Text = "Options  (select one) "
        '
        'radSave
        '
        Me.radSave.Location = New System.Drawing.Point(43, 86)
        Me.radSave.Name = "radSave"
        Me.radSave.Size = New System.Drawing.Size(386, 23)
        Me.radSave.TabIndex = 2
        Me.radSave.TabStop = False
        Me.radSave.Text = "Save this new (merged) person.   Delete the data for the original people."
        '
        'radAbort
        '
        Me.radAbort.Location = New System.Drawing.Point(43, 57)
        Me.radAbort.Name = "radAbort"
        Me.radAbort.Size = New System.Drawing.Size(298, 23)
        Me.radAbort.TabIndex = 1
        Me.radAbort.TabStop = False
        Me.radAbort.Text = "Cancel the merge operation.  Restore original people."
        '
        'radReturn
        '
        Me.radReturn.Location = New System.Drawing.Point(43, 28)
        Me.radReturn.Name = "radReturn"
        Me.radReturn.Size = New System.Drawing.Size(427, 23)
        Me.radReturn.TabIndex = 0
        Me.radReturn.TabStop = False
        Me.radReturn.Text = "Continue to review the merged data for the new person (return to previous form)."
        '
        'btnProceed
        '
        Me.btnProceed.Location = New System.Drawing.Point(149, 204)
        Me.btnProceed.Name = "btnProceed"
        Me.btnProceed.Size = New System.Drawing.Size(161, 23)
        Me.btnProceed.TabIndex = 2
        Me.btnProceed.Text = "Proceed with selected action"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(62, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(378, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Note:  Be sure to unlink the original (source) person from undesired documents."
        Me.Label2.Visible = False
        '
        'frmMergeFollowup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(507, 246)
        Me.Controls.Add(Me.btnProceed)
        Me.Controls.Add(Me.grpBox)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmMergeFollowup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Merger Completion"
        CType(Me.grpBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBox.ResumeLayout(False)
        Me.grpBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpBox As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents radSave As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radAbort As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radReturn As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents btnProceed As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnLater As System.Windows.Forms.Button
    Friend WithEvents btnSkip As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.btnLater = New System.Windows.Forms.Button()
        Me.btnSkip = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(35, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(272, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Thank you for purchasing Clooz 3.0."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(35, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(324, 37)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "If you purchased Clooz on the softwarevendor.example website, it is not necessary for you to re" & _
            "gister again."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(35, 127)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(351, 66)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "However, if you purchased it from another vendor, please click on the link below " & _
            "to register the program.   Registration is required to receive technical support." & _
            ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(35, 204)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(377, 57)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "You can register any time using the Registration item under the Help Menu.   Emai" & _
            "l Clooz at support@softwarevendor.example if you have any problems registering."
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(38, 284)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(123, 28)
        Me.btnRegister.TabIndex = 4
        Me.btnRegister.Text = "Register Online Now!"
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'btnLater
        '
        Me.btnLater.Location = New System.Drawing.Point(181, 284)
        Me.btnLater.Name = "btnLater"
        Me.btnLater.Size = New System.Drawing.Size(91, 28)
        Me.btnLater.TabIndex = 5
        Me.btnLater.Text = "Register Later"
        Me.btnLater.UseVisualStyleBackColor = True
        '
        'btnSkip
        '
        Me.btnSkip.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSkip.Location = New System.Drawing.Point(296, 284)
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Size = New System.Drawing.Size(104, 28)
        Me.btnSkip.TabIndex = 6
        Me.btnSkip.Text = "Skip Registration"
        Me.btnSkip.UseVisualStyleBackColor = True
        '
        'frmRegistration
        '
        Me.AcceptButton = Me.btnRegister
        Me.CancelButton = Me.btnSkip
        Me.ClientSize = New System.Drawing.Size(441, 339)
        Me.Controls.Add(Me.btnSkip)
        Me.Controls.Add(Me.btnLater)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmRegistration"
        Me.Text = "Clooz Registration"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

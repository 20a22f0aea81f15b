''' <summary>
''' Presents a modal choice when a record imported from a source has an identifier that already
''' belongs to a record in the target, returning DialogResult.Yes to overwrite or No to skip. The
''' caller fills five caption/content label pairs per column through pass-through properties, sets
''' Source and Target, optionally calls ShowDateLines, then shows the form. When it first appears,
''' the Shown handler builds the banner and both group box titles from the source and target names
''' and attaches tooltips to long content labels. Because of that, names and contents must be set
''' before the form is shown, or the titles and tooltips will not include them.
''' </summary>
Public Class frmTransferConflict
    Dim transferoperation As String
    ''' <summary>
    ''' Backing field for Source, read only by the Shown handler when it formats the banner and left
    ''' group title.
    ''' </summary>
    Dim sourcename As String
    ''' <summary>
    ''' Backing field for Target, read only by the Shown handler when it formats the banner and
    ''' right group title.
    ''' </summary>
    Dim targetname As String
    Dim topmessageText As String
    Dim leftgroupText As String
    Dim rightgroupText As String

    ''' <summary>
    ''' Caption properties read and write the designer labels directly, so text set before showing
    ''' appears unchanged; rows 4 and 5 are the ones ShowDateLines can hide.
    ''' </summary>
    Public Property Left1() As String
        Get
            Return lblLeft1.Text
        End Get
        Set(ByVal Value As String)
            lblLeft1.Text = Value
        End Set
    End Property

    Public Property Left2() As String
        Get
            Return lblLeft2.Text
        End Get
        Set(ByVal Value As String)
            lblLeft2.Text = Value
        End Set
    End Property

    Public Property Left3() As String
        Get
            Return lblLeft3.Text
        End Get
        Set(ByVal Value As String)
            lblLeft3.Text = Value
        End Set
    End Property

    Public Property Left4() As String
        Get
            Return lblLeft4.Text
        End Get
        Set(ByVal Value As String)
            lblLeft4.Text = Value
        End Set
    End Property

    Public Property Left5() As String
        Get
            Return lblLeft5.Text
        End Get
        Set(ByVal Value As String)
            lblLeft5.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Content labels hold the values being compared, and any longer than 25 characters when the
    ''' form is shown get a tooltip with the full text.
    ''' </summary>
    Public Property LeftContent1() As String
        Get
            Return lblLeftContent1.Text
        End Get
        Set(ByVal Value As String)
            lblLeftContent1.Text = Value
        End Set
    End Property

    Public Property LeftContent2() As String
        Get
            Return lblLeftContent2.Text
        End Get
        Set(ByVal Value As String)
            lblLeftContent2.Text = Value
        End Set
    End Property

    Public Property LeftContent3() As String
        Get
            Return lblLeftContent3.Text
        End Get
        Set(ByVal Value As String)
            lblLeftContent3.Text = Value
        End Set
    End Property

    Public Property LeftContent4() As String
        Get
            Return lblLeftContent4.Text
        End Get
        Set(ByVal Value As String)
            lblLeftContent4.Text = Value
        End Set
    End Property

    Public Property LeftContent5() As String
        Get
            Return lblLeftContent5.Text
        End Get
        Set(ByVal Value As String)
            lblLeftContent5.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' The right column mirrors the left one, with the same row numbering, so row N on each side
    ''' should describe the same field.
    ''' </summary>
    Public Property Right1() As String
        Get
            Return lblRight1.Text
        End Get
        Set(ByVal Value As String)
            lblRight1.Text = Value
        End Set
    End Property

    Public Property Right2() As String
        Get
            Return lblRight2.Text
        End Get
        Set(ByVal Value As String)
            lblRight2.Text = Value
        End Set
    End Property

    Public Property Right3() As String
        Get
            Return lblRight3.Text
        End Get
        Set(ByVal Value As String)
            lblRight3.Text = Value
        End Set
    End Property

    Public Property Right4() As String
        Get
            Return lblRight4.Text
        End Get
        Set(ByVal Value As String)
            lblRight4.Text = Value
        End Set
    End Property

    Public Property Right5() As String
        Get
            Return lblRight5.Text
        End Get
        Set(ByVal Value As String)
            lblRight5.Text = Value
        End Set
    End Property

    Public Property RightContent1() As String
        Get
            Return lblRightContent1.Text
        End Get
        Set(ByVal Value As String)
            lblRightContent1.Text = Value
        End Set
    End Property

    Public Property RightContent2() As String
        Get
            Return lblRightContent2.Text
        End Get
        Set(ByVal Value As String)
            lblRightContent2.Text = Value
        End Set
    End Property

    Public Property RightContent3() As String
        Get
            Return lblRightContent3.Text
        End Get
        Set(ByVal Value As String)
            lblRightContent3.Text = Value
        End Set
    End Property

    Public Property RightContent4() As String
        Get
            Return lblRightContent4.Text
        End Get
        Set(ByVal Value As String)
            lblRightContent4.Text = Value
        End Set
    End Property

    Public Property RightContent5() As String
        Get
            Return lblRightContent5.Text
        End Get
        Set(ByVal Value As String)
            lblRightContent5.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Text set here before the form is shown is replaced by the generated conflict message in the
    ''' Shown handler, so only text set afterwards remains visible.
    ''' </summary>
    Public Property TopMessage() As String
        Get
            Return lblTopMessage.Text
        End Get
        Set(ByVal Value As String)
            lblTopMessage.Text = Value
        End Set
    End Property

    Public Property TransferText() As String
        Get
            Return transferoperation
        End Get
        Set(ByVal Value As String)
            transferoperation = Value
        End Set
    End Property

    ''' <summary>
    ''' An unset Source formats as empty text in String.Format, leaving the banner reading "imported
    ''' from  is already assigned".
    ''' </summary>
    Public Property Source() As String
        Get
            Return sourcename
        End Get
        Set(ByVal Value As String)
            sourcename = Value
        End Set
    End Property

    Public Property Target() As String
        Get
            Return targetname
        End Get
        Set(ByVal Value As String)
            targetname = Value
        End Set
    End Property

    ''' <summary>
    ''' Shown fires once, when the form first becomes visible, so changing Source, Target or content
    ''' afterwards does not refresh the titles or tooltips.
    ''' </summary>
    Private Sub frmTransferConflict_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim top As String
        Dim left As String
        Dim right As String
        top = String.Format("The identifier associated with the record being imported from {0} is already assigned to a record in {1}.", _
                               sourcename, targetname)
        ' For example, Source "Archive" and Target "Live" give the titles "Data copied from
        ' Archive" and "Data existing in Live".
        left = String.Format("Data copied from {0}", sourcename)
        right = String.Format("Data existing in {0}", targetname)
        Me.lblTopMessage.Text = top
        Me.groupboxLeft.Text = left
        Me.groupboxRight.Text = right

        ' The rule is strictly greater than 25, so a 26-character value gets a tooltip and a
        ' 25-character value does not.
        If Me.lblLeftContent1.Text.Length > 25 Then
            Me.ToolTip1.SetToolTip(Me.lblLeftContent1, Me.lblLeftContent1.Text)
        End If
        If Me.lblLeftContent2.Text.Length > 25 Then
            Me.ToolTip1.SetToolTip(Me.lblLeftContent2, Me.lblLeftContent2.Text)
        End If

        If Me.lblLeftContent3.Text.Length > 25 Then
            Me.ToolTip1.SetToolTip(Me.lblLeftContent3, Me.lblLeftContent3.Text)
        End If
        If Me.lblLeftContent4.Text.Length > 25 Then
            Me.ToolTip1.SetToolTip(Me.lblLeftContent4, Me.lblLeftContent4.Text)
        End If
        If Me.lblLeftContent5.Text.Length > 25 Then
            Me.ToolTip1.SetToolTip(Me.lblLeftContent5, Me.lblLeftContent5.Text)
        End If
        'now the right column
        If Me.lblRightContent1.Text.Length > 25 Then
            ' Tooltips on the right column follow the same greater-than-25 rule, checked against
            ' the text present at the moment Shown fires.
            Me.ToolTip1.SetToolTip(Me.lblRightContent1, Me.lblRightContent1.Text)
        End If
        If Me.lblRightContent2.Text.Length > 25 Then
            Me.ToolTip1.SetToolTip(Me.lblRightContent2, Me.lblRightContent2.Text)
        End If
        If Me.lblRightContent3.Text.Length > 25 Then
            Me.ToolTip1.SetToolTip(Me.lblRightContent3, Me.lblRightContent3.Text)
        End If
        If Me.lblRightContent4.Text.Length > 25 Then
            Me.ToolTip1.SetToolTip(Me.lblRightContent4, Me.lblRightContent4.Text)
        End If
        If Me.lblRightContent5.Text.Length > 25 Then
            Me.ToolTip1.SetToolTip(Me.lblRightContent5, Me.lblRightContent5.Text)
        End If

    End Sub

    ''' <summary>
    ''' Setting DialogResult on a modal form ends ShowDialog and returns Yes to the caller; closing
    ''' the window from the title bar instead returns Cancel, a third outcome.
    ''' </summary>
    Private Sub btnOverwrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOverwrite.Click

        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()

    End Sub

    Private Sub btnSkip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkip.Click
        ' No is the result ShowDialog returns when the user chooses to keep the target record.
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()

    End Sub

    ''' <summary>
    ''' Shows or hides rows 4 and 5 in both columns, captions and contents together, so the two
    ''' sides stay aligned; rows 1 to 3 are always visible.
    ''' </summary>
    Public Sub ShowDateLines(ByVal bShow As Boolean)
        Me.lblLeft4.Visible = bShow
        Me.lblLeft5.Visible = bShow
        Me.lblLeftContent4.Visible = bShow
        Me.lblLeftContent5.Visible = bShow

        Me.lblRight4.Visible = bShow
        Me.lblRight5.Visible = bShow
        Me.lblRightContent4.Visible = bShow
        Me.lblRightContent5.Visible = bShow

    End Sub

End Class

''' <summary>
''' Places the controls of the census detail forms whose designer pieces are written in code
''' (frm1850ManDetail, frm1870Detail, frm1880Detail, frm1900Detail, frm1910Detail, frm1930Detail,
''' frm1940Detail, frm1836CanadaDetail, frm1871ManCanadaDetail, frm1945CanadaDetail): one caption
''' beside each field, row by row in the given number of columns, then the remarks box across the
''' form and the Ok and Cancel buttons under it.
''' </summary>
Friend Module MCensusDetailLayout

    Private Const CAPTION_WIDTH As Integer = 180
    Private Const FIELD_WIDTH As Integer = 140
    Private Const ROW_HEIGHT As Integer = 26
    Private Const GAP As Integer = 8

    ''' <summary>
    ''' Fields holds pairs: the caption text, then the control it names. The controls keep their
    ''' names, so MComboFly and MCommon find them by prefix as on the other detail forms.
    ''' </summary>
    Friend Sub DetailFormLayout(ByVal Form As Form, ByVal Columns As Integer, ByVal Remarks As Control, _
                                ByVal OkButton As Control, ByVal CancelButton As Control, ByVal ParamArray Fields() As Object)
        Dim intCount As Integer = Fields.Length \ 2
        Dim intRows As Integer = (intCount + Columns - 1) \ Columns
        Dim intColWidth As Integer = CAPTION_WIDTH + FIELD_WIDTH + 2 * GAP
        Dim intWidth As Integer = Columns * intColWidth + GAP
        Dim intY As Integer
        Dim lblCaption As Label

        Form.SuspendLayout()
        For intIndex As Integer = 0 To intCount - 1
            Dim intX As Integer = GAP + (intIndex Mod Columns) * intColWidth
            intY = GAP + (intIndex \ Columns) * ROW_HEIGHT
            lblCaption = New Label
            lblCaption.Name = "lblCaption" & intIndex
            lblCaption.Text = CStr(Fields(2 * intIndex))
            lblCaption.TextAlign = ContentAlignment.MiddleRight
            lblCaption.SetBounds(intX, intY, CAPTION_WIDTH, 22)
            Dim ctlField As Control = CType(Fields(2 * intIndex + 1), Control)
            ctlField.SetBounds(intX + CAPTION_WIDTH + GAP, intY, FIELD_WIDTH, 22)
            ctlField.TabIndex = intIndex
            Form.Controls.Add(lblCaption)
            Form.Controls.Add(ctlField)
        Next

        intY = GAP + intRows * ROW_HEIGHT
        lblCaption = New Label
        lblCaption.Name = "lblCaptionRemarks"
        lblCaption.Text = "Remarks"
        lblCaption.TextAlign = ContentAlignment.MiddleRight
        lblCaption.SetBounds(GAP, intY, CAPTION_WIDTH, 22)
        Remarks.SetBounds(CAPTION_WIDTH + 2 * GAP, intY, intWidth - CAPTION_WIDTH - 3 * GAP, 60)
        Remarks.TabIndex = intCount
        intY += 60 + GAP
        OkButton.SetBounds(intWidth - 2 * (90 + GAP), intY, 90, 28)
        OkButton.TabIndex = intCount + 1
        CancelButton.SetBounds(intWidth - 90 - GAP, intY, 90, 28)
        CancelButton.TabIndex = intCount + 2
        Form.Controls.Add(lblCaption)
        Form.Controls.Add(Remarks)
        Form.Controls.Add(OkButton)
        Form.Controls.Add(CancelButton)

        Form.AutoScroll = True
        Form.ClientSize = New Size(intWidth, Math.Min(intY + 28 + GAP, 700))
        Form.ResumeLayout(False)
    End Sub

End Module

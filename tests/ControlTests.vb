''' <summary>
''' The stand-in controls (stubs/Janus) as the program's forms use them, where the main window's
''' tests do not reach: a combo bound by MCommon.ComboInit selects its entry by value and by text.
''' </summary>
Public Class ControlTests

    ''' <summary>
    ''' Runs an action that opens a modal form, hands that form to the step (run from the message
    ''' loop) and cancels any further dialog. Returns the captions of the further dialogs.
    ''' </summary>
    Private Shared Function Drive(ByVal action As Action, ByVal stp As Action(Of Form)) As List(Of String)
        ' Collects the captions of every modal form that opens after the first one. The caller
        ' asserts on this list to catch unexpected dialogs.
        Dim others As New List(Of String)
        ' Forms that are already open before the action runs are recorded here, so the timer never
        ' takes one of them for the dialog under test.
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim failure As Exception = Nothing
        Dim first As Boolean = True
        ' A Tick-based timer fires from the message loop, so it keeps running while the modal loop
        ' inside action blocks. It polls for new forms every 100 ms.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     ' A form is added to known only after it passes this check. A
                                     ' form that is not yet visible or modal is therefore looked
                                     ' at again on a later tick.
                                     If known.Contains(frm) OrElse Not frm.Visible OrElse Not frm.Modal Then Continue For
                                     known.Add(frm)
                                     If first Then
                                         first = False
                                         ' BeginInvoke queues the step on the form's own message
                                         ' loop, so the step runs after the tick handler returns
                                         ' rather than inside it.
                                         frm.BeginInvoke(Sub()
                                                             Try
                                                                 stp(frm)
                                                             Catch ex As Exception
                                                                 ' The failure is kept and the form is cancelled, so
                                                                 ' its modal loop ends and action can return. The
                                                                 ' failure is rethrown once the timer is stopped.
                                                                 failure = ex
                                                                 frm.DialogResult = DialogResult.Cancel
                                                             End Try
                                                         End Sub)
                                     Else
                                         others.Add(frm.Text)
                                         ' Setting DialogResult ends a modal loop; any dialog
                                         ' after the first is cancelled this way, and its caption
                                         ' is recorded.
                                         frm.DialogResult = DialogResult.Cancel
                                         frm.Close()
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Try
            action()
        Finally
            ' Stopping the timer in Finally means it cannot act on later forms, even when action
            ' throws.
            tmr.Stop()
            tmr.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception("The step failed: " & failure.Message, failure)
        Return others
    End Function

    <Fact>
    Public Sub ComboShowsTheStoredEntryAndSavesTheOneTypedIn()
        TestEnv.NewDatabase()
        For Each strSQL As String In {
            "INSERT INTO tblSurname (SurnameID, Surname) VALUES (1, 'Smith')",
            "INSERT INTO tblSurname (SurnameID, Surname) VALUES (2, 'Brown')",
            "INSERT INTO tblGiven (GivenID, AlternateGiven) VALUES (1, 'Mary')",
            "INSERT INTO tblPeople (PersonID, Surname, Given) VALUES (1, 'Brown', 'Mary')",
            "INSERT INTO tblDocuments (DocumentID, DocumentTypeID, PersonalFileID) VALUES (1, 1, 'B-1')",
            "INSERT INTO tblPeopleFileLink (ID, PersonID, DocumentID, DocumentTypeID, SurnameID, GivenID) VALUES (1, 1, 1, 1, 2, 1)"}
            gclsDAClooz.SQLExecuteNoQuery(strSQL)
        Next
        ' a building's occupant, as frmBuildings opens him for editing
        Dim frmDetail As New frmBuildingPeopleDetail, frmOwner As Form = New frmBuildings
        ' ShowModal blocks until the detail form closes, and Drive's timer runs the step on that
        ' form while it is open.
        Dim others = Drive(Sub() frmDetail.ShowModal(frmOwner, 1),
                           Sub(f As Form)
                               With DirectCast(f, frmBuildingPeopleDetail)
                                   ' The combos show the texts for the link's stored SurnameID 2
                                   ' and GivenID 1.
                                   Assert.Equal("Brown", .cboSurname.Text)
                                   Assert.Equal("Mary", .cboGiven.Text)
                                   .cboSurname.Focus()
                                   ' Typing "Smith" and then moving focus away makes the combo
                                   ' pick its entry by text, so SelectedValue becomes 1, Smith's
                                   ' SurnameID.
                                   .cboSurname.Text = "Smith"
                                   .txtAptSuite.Focus()
                                   Assert.Equal(1, CInt(.cboSurname.SelectedValue))
                                   .UiButton1.PerformClick()
                               End With
                           End Sub)
        frmDetail.Dispose()
        frmOwner.Dispose()
        Assert.Empty(others)
        ' The link now holds Smith (1), and Mary (1) is unchanged.
        Assert.Equal("1|1", String.Join("|", TestEnv.Query("SELECT SurnameID, GivenID FROM tblPeopleFileLink WHERE ID = 1").Rows(0).ItemArray))
        ' The count stays at two, so the typed name matched an existing surname instead of adding
        ' a new one.
        Assert.Equal(2, CInt(TestEnv.Query("SELECT COUNT(*) FROM tblSurname").Rows(0)(0)))
    End Sub

    ''' <summary>Text dragged onto a source's quick capture box from a source that allows only Move or only Link.</summary>
    <Fact>
    Public Sub QuickCaptureTakesTextWithAnEffectTheSourceAllows()
        For Each frm As Form In {New frmSourceCertificate, New frmSourceJournal, New frmSourceNewspaper, New frmSourceBook, New frmSourceWeb, New frmSourceRegister}
            Dim box As Control = frm.Controls.Find("txtQuickCapture", True)(0)
            For Each eff As DragDropEffects In {DragDropEffects.Move, DragDropEffects.Link}
                ' The allowed effect is the single effect under test, and the effect starts as
                ' None, so any other result comes from the handler.
                Dim e As New DragEventArgs(New DataObject("x"), 0, 0, 0, eff, DragDropEffects.None)
                ' OnDragEnter is not public, so reflection calls it to raise DragEnter on the box
                ' as a drag would.
                GetType(Control).GetMethod("OnDragEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {e})
                ' The form name is put on both sides, so a failing assert names the form and the
                ' effect that failed.
                Assert.Equal(frm.Name & " " & eff.ToString(), frm.Name & " " & e.Effect.ToString())
            Next
            frm.Dispose()
        Next
    End Sub
End Class

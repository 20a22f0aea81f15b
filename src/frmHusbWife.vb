''' <summary>
''' Decides which of one or two family members is the father and which is the mother. ShowModal
''' stores the family, looks up members by ID, labels the radio buttons and then blocks in
''' ShowDialog. The OK button handler writes the chosen IDs, which callers read afterwards through
''' FatherID, MotherID, IsFather and IsMother. A role that was never assigned holds -1, so both
''' roles stay -1 if the dialog closes without OK or never opens.
''' </summary>
Public Class frmHusbWife
 
    Private parent1 As cFamilyMember = Nothing
    Private parent2 As cFamilyMember = Nothing
    Private mIsSingleParent As Boolean = False
    Private mFatherID As Integer = -1
    Private mMotherID As Integer = -1
    Private mSyncExport As CSyncExport
    Private mFamily As cFamily

    Public ReadOnly Property FatherID() As Integer
        Get
            FatherID = mFatherID
        End Get
    End Property

    Public ReadOnly Property MotherID() As Integer
        Get
            MotherID = mMotherID
        End Get
    End Property

    Public Overloads Sub ShowModal(ByRef aSyncExport As CSyncExport, ByRef aFamily As cFamily, ByVal CloozID1 As Integer, Optional ByVal CloozID2 As Integer = 0)
        mSyncExport = aSyncExport
        mFamily = aFamily

        ' When both IDs are zero there is nobody to assign, so the dialog is not shown and both
        ' roles stay -1.
        If CloozID1 = 0 And CloozID2 = 0 Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Exit Sub
        End If

        ' A zero second ID selects single-parent mode, where the radio buttons read Father and
        ' Mother for parent1 instead of showing two names.
        If CloozID2 = 0 Then

            'One person declared in family to migrate to adult
            parent1 = GetMember(CloozID1)
            mIsSingleParent = True
            Me.Text = "Designation of Family Role"
            Me.Label1.Text = String.Format("It is unclear whether {0} is the father or mother.", parent1.Name)
            Me.UiGroupBox1.Text = "Select the role of this person: "
            Me.radSpouse1.Text = "Father"
            radSpouse1.Checked = True
            Me.radSpouse2.Text = "Mother"
        Else
            'It's a FamilyCOuple being migrated to 2 adults
            parent1 = GetMember(CloozID1)
            parent2 = GetMember(CloozID2)
            radSpouse1.Text = parent1.Name
            radSpouse2.Text = parent2.Name
            radSpouse1.Checked = True
        End If
        Me.ShowDialog()


    End Sub

    Public Function IsFather(ByVal ClzID As Integer) As Boolean
        ' The > -1 check keeps an unassigned role from matching, so IsFather(-1) is False while
        ' mFatherID is still -1.
        IsFather = (ClzID = mFatherID) And mFatherID > -1

    End Function
    Public Function IsMother(ByVal ClzID As Integer) As Boolean
        IsMother = (ClzID = mMotherID) And mMotherID > -1
    End Function

    ''' <summary>
    ''' Searches mFamily one member at a time, so ShowModal must set it first. Returns Nothing when
    ''' no member has the ID.
    ''' </summary>
    Protected Function GetMember(ByVal aCloozID As Integer) As cFamilyMember
        Dim Member As cFamilyMember
        For Each Member In mFamily
            If Member.CloozID = aCloozID Then
                GetMember = Member
                Exit Function
            End If
        Next
        GetMember = Nothing
    End Function

    Private Sub UiButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UiButton1.Click
        If Me.mIsSingleParent Then
            If radSpouse1.Checked Then
                mFatherID = parent1.CloozID
                mMotherID = -1
            Else
                mFatherID = -1
                mMotherID = parent1.CloozID
            End If
        Else
            ' In couple mode the checked button names the father, so checking parent2's button
            ' swaps the roles: the father becomes parent2 and the mother becomes parent1.
            If radSpouse1.Checked Then
                mFatherID = parent1.CloozID
                mMotherID = parent2.CloozID
            Else
                mFatherID = parent2.CloozID
                mMotherID = parent1.CloozID
            End If
        End If
        Me.Close()
    End Sub
End Class

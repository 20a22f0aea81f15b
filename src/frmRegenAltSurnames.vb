''' <summary>
''' Rebuilds the stored alternate surname of every tblPeople row from the name forms that
''' GetNameForms returns for that person. Load counts the rows to size a hidden progress bar. The
''' update button disables both buttons, shows the bar and runs DoUpdate. DoUpdate reads each row,
''' builds the new value with RegAltSurnames and writes it only when it differs from the stored one.
''' The form closes itself after a completed run, and re-enables its buttons if reading fails.
''' </summary>
Public Class frmRegenAltSurnames

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private pCount As Integer

    Private Function GetTableCount(ByVal tblName As String) As Integer
        ' Returns the number of records in tblName
        Dim mclsCmd As OleDb.OleDbCommand
        Dim mintCount As Integer

        ' Reset the parameters
        gclsDAClooz.mcomCommand.Parameters.Clear()

        ' Get a new command
        mclsCmd = gclsDAClooz.Connection.CreateCommand

        ' Build the command text
        mclsCmd.CommandText = "SELECT COUNT(*) FROM " & tblName

        ' Use execute scalar
        mintCount = CInt(mclsCmd.ExecuteScalar)

        ' Return the result
        Return mintCount

    End Function

    Private Sub frmRegenAltSurnames_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Adjust form to show correct progress data
        Me.pCount = GetTableCount("tblPeople")
        ' The bar runs from 0 to the row count so that DoUpdate can set Value to the number of
        ' rows processed so far.
        Me.ProgressBar1.Maximum = pCount
        Me.ProgressBar1.Minimum = 0
        Me.ProgressBar1.Value = 0
        Me.ProgressBar1.Visible = False

    End Sub

    Private Function RegAltSurnames(ByVal PersonID As Object) As String
        Dim mclsList As System.Collections.ArrayList
        Dim mstrAns As String
        Dim Ct As Integer

        ' Get the list of name forms
        mclsList = GetNameForms(PersonID)
        If mclsList Is Nothing Then
            Return ""
        End If

        ' Put them into one string
        mstrAns = ""
        If mclsList.Count > 0 Then
            Ct = 0
            For Each Name As String In mclsList
                ' Joins entries by index with " | ", with the first entry starting the string, so
                ' ["Smith", "Jones"] gives "Smith | Jones", which is returned as "SMITH | JONES".
                mstrAns = CStr(IIf(Ct = 0, mclsList.Item(Ct), mstrAns & " | " & mclsList.Item(Ct)))
                Ct += 1
            Next
        End If

        ' Return the result
        Return mstrAns.Trim.ToUpper

    End Function

    Private Sub DoUpdate()

        Dim mclsCmd As OleDb.OleDbCommand
        mclsCmd = gclsDAClooz.Connection.CreateCommand
        Dim dataAcc As COLEDBDataAccess
        Dim PersID As Integer
        Dim people As CBLPeople.Person
        Dim mstrTemp As String
        Dim mrdr As OleDb.OleDbDataReader = Nothing
        Dim ct As Integer

        people = New CBLPeople.Person

        ' Process all the people records in the database
        Dim ctProcessed As Integer = 0
        ct = 0

        dataAcc = New COLEDBDataAccess
        ' A second connection, opened from the same connection string, carries the updates while
        ' the reader holds the shared connection.
        dataAcc.ConnectionOpen(gclsDAClooz.Connection.ConnectionString)

        ' Open a datareader on tblPeople
        mclsCmd.CommandText = "SELECT * FROM tblPeople"
        Try
        mrdr = mclsCmd.ExecuteReader

        ' Process the rows
        While mrdr.Read
            ' Each row has its own handler, so a failure on one person shows a message and the
            ' loop moves on to the next row.
            Try
                ' Put into a people object
                PersID = CInt(mrdr!PersonID)
                people.Surname = CStr(IIf(IsDBNull(mrdr!Surname), "", mrdr!Surname))
                people.MarriedNames = CStr(IIf(IsDBNull(mrdr!MarriedNames), "", mrdr!MarriedNames))
                people.AltSurnames = CStr(IIf(IsDBNull(mrdr!AltSurnames), "", mrdr!AltSurnames))

                ' Process it
                ctProcessed += 1
                mstrTemp = RegAltSurnames(PersID)

                Me.ProgressBar1.Value = ctProcessed

                ' Save the changes
                If people.AltSurnames.Trim.ToUpper <> mstrTemp Then
                    Dim dbCmd As OleDb.OleDbCommand = dataAcc.Connection.CreateCommand
                    Try
                        dbCmd.CommandText = "UPDATE tblPeople SET AltSurnames = ? WHERE PersonID = ?"
                        dbCmd.Parameters.AddWithValue("AltSurnames", mstrTemp)
                        dbCmd.Parameters.AddWithValue("PersonID", PersID)
                        dbCmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MessageBox.Show("Error saving new values'." & vbCrLf & ex.Message, "'Other Surname' Regeneration Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

            Catch ex As Exception
                MessageBox.Show("Error regenerating 'other surnames'." & vbCrLf & ex.Message, "'Other Surname' Regeneration Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End While
        Catch ex As Exception
            ' Reached when opening or advancing the reader fails; the buttons are re-enabled so
            ' the user can retry or close, and no completion message is shown.
            MessageBox.Show("Error regenerating 'other surnames'." & vbCrLf & ex.Message, "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.btnPerformUpdate.Enabled = True
            Me.btnCancel.Enabled = True
            If mrdr IsNot Nothing Then mrdr.Close()
            dataAcc.ConnectionClose()
            Exit Sub
        End Try

        ' Close the command and reader
        Try
            mrdr.Close()
            dataAcc.ConnectionClose()
        Catch ex As Exception
            MessageBox.Show("Error regenerating 'other surnames'." & vbCrLf & ex.Message, "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        MessageBox.Show("Regeneration operation has been completed.", "Operation Completed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()

    End Sub

    Private Sub btnPerformUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPerformUpdate.Click
        ' Guards against a second run while DoUpdate is in progress, since the button stays
        ' disabled for the whole run and is re-enabled only after a read failure.
        If Not Me.btnPerformUpdate.Enabled Then Exit Sub
        Me.btnPerformUpdate.Enabled = False
        Me.btnCancel.Enabled = False
        Me.ProgressBar1.Visible = True
        DoUpdate()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class

' Copies links between old Clooz documents and people into the new database's US census link
' table. It loads Document and PeopleFileLink from the old connection into one DataSet and relates
' them on PersonalFileID. It then empties the target table and walks each document's links. It
' keeps those whose Extra1 maps to "US", and adds each kept pair between progress events.
Option Strict Off
Option Explicit On
Imports Clooz.Classes
Imports clsGeneral.clsGeneralMain
Namespace Conversion
Partial Public Class clsConversion
#Region " Private Declarations "

    'To old Clooz database
    'To new Clooz database
#End Region

    Private Function tblPeopleFileLinkUSCensus_A(ByVal st As stTablesArray, ByVal oOldCloozConnect As OleDb.OleDbConnection, ByVal oNewCloozConnect As OleDb.OleDbConnection) As String
        Dim oDA As New OleDb.OleDbDataAdapter
        Dim appDS As DataSet
        Dim rl As DataRelation
        Dim cmd As New OleDb.OleDbCommand
        Dim lProgressCurrent As Integer

        appDS = New DataSet
        Dim sSelectCommandText As String = "select * from Document"
        Dim selectTable1Text As String = "select * from PeopleFileLink"

        oDA.SelectCommand = New OleDb.OleDbCommand(sSelectCommandText, oOldCloozConnect)
        oDA.Fill(appDS, "Document")
        oDA.SelectCommand = New OleDb.OleDbCommand(selectTable1Text, oOldCloozConnect)
        oDA.Fill(appDS, "PeopleFileLink")

        ' The relation adds no key constraints, so Add does not throw on a repeated Document
        ' PersonalFileID, and a PeopleFileLink row with no matching Document is passed over.
        rl = New DataRelation("rlDocument", appDS.Tables("Document").Columns("PersonalFileID"), appDS.Tables("PeopleFileLink").Columns("PersonalFileID"), False)
        appDS.Relations.Add(rl)
        FillCountriesList()

        ' Emptying first means a rerun replaces the table rather than appending duplicates.
        ClearNewCloozTable(oNewCloozConnect, "tblPeopleFileLinkUSCensus_A")

        For Each r As DataRow In rl.ParentTable.Rows
            For Each rSource As DataRow In r.GetChildRows("rlDocument")
                If GetCountryByExtra1(r("Extra1")) = "US" Then
                    RaiseEvent BeginRowConvertion(r, lProgressCurrent)
                    ' The next number is passed, and the counter only advances on True: after
                    ' three successes and one failure, the following row still gets 4.
                    If AddNewRowTo_tblPeopleFileLinkUSCensus_A(r, rSource, oNewCloozConnect, lProgressCurrent + 1) = True Then
                        lProgressCurrent = lProgressCurrent + 1
                    End If
                    RaiseEvent EndRowConvertion(lProgressCurrent)
                End If
            Next
        Next
        ' The Integer count returns as a String through implicit conversion under Option Strict
        ' Off.
        Return lProgressCurrent
    End Function


End Class
End Namespace

' Fills Janus grids with pick lists drawn from the database, records which rows the user ticked,
' and manages the people grid's alternate-ID menu. FillGridWithDictData asks SelectedDataGet for a
' DataSet built from a dictionary mode and a tree path, binds its first table, then has
' AddSelectColumn add a checkbox column that is the only editable one. The LoopIDRows family walks
' the grid rows depth-first and inserts the key of every ticked row into tblReportID, and
' UncheckRows clears the ticks with the same walk. The context-menu handlers compare the shared
' gbAlternateIDType mask with gbAvailableIDTypes, change it on click, store it and rebuild the
' people view.
Option Strict Off
Option Explicit On

Imports System.ComponentModel


Imports Devart.Data.SQLite
Imports Microsoft.VisualBasic.FileIO

Imports Janus.Windows.GridEX.EditControls

Partial Public Class frmReport

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Value type holding one report's identity, file, query and title; because it is a Structure,
    ''' assigning it to another variable copies every field.
    ''' </summary>
    Structure Report
        Dim ID As Integer
        Dim Name As String
        Dim FilePath As String
        Dim Query As String
        Dim NodeFullPath As String
        Dim ReportTitle As String
    End Structure

    ''' <summary>
    ''' Value type describing one report parameter and the control that supplies it, linked to its
    ''' report through ReportID.
    ''' </summary>
    Structure ReportParam
        Dim Name As String
        Dim Text As String
        Dim Type As String
        Dim Value As String
        Dim ReportID As Integer
        Dim ControlName As String
    End Structure

    ''' <summary>
    ''' DataSource must be set before AddSelectColumn runs, because AddSelectColumn calls
    ''' RetrieveStructure, which builds the columns from whatever table is bound at that moment;
    ''' only the first table of the returned DataSet is shown.
    ''' </summary>
    Private Sub FillGridWithDictData(ByVal Grid As Janus.Windows.GridEX.GridEX,
                                     ByVal DictMode As CBLDictionary.DictionaryModesEnum, ByVal FullPath As String)

        Dim ds As DataSet
        Dim clsDict As New CBLDictionary
        ds = SelectedDataGet(DictMode, FullPath)
        Grid.DataSource = ds.Tables(0)
        AddSelectColumn(Grid)
    End Sub


    ''' <summary>
    ''' Order matters here: the structure is retrieved first, and only then is the checkbox column
    ''' appended, moved to the front and made the row selector, so each checked box marks its row as
    ''' checked for the LoopIDRows walks.
    ''' </summary>
    Private Sub AddSelectColumn(ByVal Grid As Janus.Windows.GridEX.GridEX)
        'add a select checkbox to the DictForm/Grid
        Dim col As Janus.Windows.GridEX.GridEXColumn
        With Grid
            'populate the structure of the grid
            .RetrieveStructure()
            'add a select column
            .RootTable.Columns.Add("Select")
            'set it to the first position
            .RootTable.Columns("Select").Position = 0
            'set its column type to checkbox
            .RootTable.Columns("Select").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
            'set it to not give the option for a third state.
            .RootTable.Columns("Select").CheckBoxTriState = False
            ' With ActAsSelector set, ticking the box sets the row's IsChecked, which is the flag
            ' the LoopIDRows family and UncheckRows read.
            .RootTable.Columns("Select").ActAsSelector = True
            'the only column that will be enabled for edit is the select column
            .AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
            ' Editing is turned on for the whole grid and then narrowed per column, so only the
            ' column captioned Select accepts input and every data column stays read-only.
            For Each col In .RootTable.Columns
                If col.Caption = "Select" Then
                    col.EditType = Janus.Windows.GridEX.EditType.CheckBox
                Else
                    col.EditType = Janus.Windows.GridEX.EditType.NoEdit
                End If
            Next
            'hide the ID column since checking a parent will select all the children anyways
            .RootTable.Columns(0).Visible = False
            'resize all the columns to autofit the data
            .AutoSizeColumns()
            .Focus()
        End With
    End Sub
    ''' <summary>
    ''' Walks the given rows and then their children, so a ticked child is recorded even when its
    ''' parent is not ticked, and a ticked parent and ticked child are both inserted. Rows whose
    ''' first cell is DBNull are skipped; the others put that first cell's value straight into the
    ''' ID column.
    ''' </summary>
    Private Sub LoopIDRows(ByVal rows As Janus.Windows.GridEX.GridEXRow())
        'for numbers
        Dim row As Janus.Windows.GridEX.GridEXRow
        Dim childrows() As Janus.Windows.GridEX.GridEXRow
        For Each row In rows
            ' Column 0 is the first column of the bound table, the same one AddSelectColumn hides,
            ' so the key is read from a hidden cell.
            If row.IsChecked And Not IsDBNull(row.Cells(0).Value) Then
                'add the checked rows to the report grouping table for use in a report
                gclsDAClooz.SQLExecute("INSERT INTO tblReportID(ID) VALUES(" & row.Cells(0).Value & ")")
            End If
            'a recursive call into itself to check children
            childrows = row.GetChildRows()
            LoopIDRows(childrows)
        Next row
    End Sub
    ''' <summary>
    ''' Same depth-first walk as LoopIDRows, but the first cell is written as text into the Name
    ''' column of tblReportID.
    ''' </summary>
    Private Sub LoopStringRows(ByVal rows As Janus.Windows.GridEX.GridEXRow())
        'for strings
        Dim row As Janus.Windows.GridEX.GridEXRow
        Dim childrows() As Janus.Windows.GridEX.GridEXRow
        Dim sString As String
        For Each row In rows
            If row.IsChecked Then
                ' Appending an empty string turns the cell value into a String before Replace is
                ' called on it.
                sString = row.Cells(0).Value & ""
                ' The value is wrapped in double quotes in the INSERT below, so each embedded
                ' double quote is doubled to keep the literal closed in the right place; for
                ' example, a value of 5"x7 becomes 5""x7.
                sString = sString.Replace("""", """""")
                'add the checked rows to the report grouping table for use in a report
                gclsDAClooz.SQLExecute("INSERT INTO tblReportID(Name) VALUES(""" & sString & """)")
            End If
            'a recursive call into itself to check children
            childrows = row.GetChildRows()
            LoopStringRows(childrows)
        Next row
    End Sub
    ''' <summary>
    ''' Same walk as LoopIDRows, but it reads the cell by the column name Year, so it only fits
    ''' grids whose table has a Year column, such as the dmYears list.
    ''' </summary>
    Private Sub LoopYearRows(ByVal rows As Janus.Windows.GridEX.GridEXRow())
        'for Year
        Dim row As Janus.Windows.GridEX.GridEXRow
        Dim childrows() As Janus.Windows.GridEX.GridEXRow
        For Each row In rows
            If row.IsChecked Then
                'add the checked rows to the report grouping table for use in a report
                gclsDAClooz.SQLExecute("INSERT INTO tblReportID(ID) VALUES(" & row.Cells("Year").Value & ")")
            End If
            'a recursive call into itself to check children
            childrows = row.GetChildRows()
            LoopYearRows(childrows)
        Next row
    End Sub
    ''' <summary>
    ''' Same walk, reading the PersonID column, so it only fits grids bound to a table that has that
    ''' column.
    ''' </summary>
    Private Sub LoopPeopleRows(ByVal rows As Janus.Windows.GridEX.GridEXRow())
        'for people
        Dim row As Janus.Windows.GridEX.GridEXRow
        Dim childrows() As Janus.Windows.GridEX.GridEXRow
        For Each row In rows
            If row.IsChecked Then
                'add the checked rows to the report grouping table for use in a report
                gclsDAClooz.SQLExecute("INSERT INTO tblReportID(ID) VALUES(" & row.Cells("PersonID").Value & ")")
            End If
            'a recursive call into itself to check children
            childrows = row.GetChildRows()
            LoopPeopleRows(childrows)
        Next row
    End Sub
    ''' <summary>
    ''' Same walk, reading the column named ID.
    ''' </summary>
    Private Sub LoopBusinessRows(ByVal rows As Janus.Windows.GridEX.GridEXRow())
        'for org/business
        Dim row As Janus.Windows.GridEX.GridEXRow
        Dim childrows() As Janus.Windows.GridEX.GridEXRow
        For Each row In rows
            If row.IsChecked Then
                'add the checked rows to the report grouping table for use in a report
                gclsDAClooz.SQLExecute("INSERT INTO tblReportID(ID) VALUES(" & row.Cells("ID").Value & ")")
            End If
            'a recursive call into itself to check children
            childrows = row.GetChildRows()
            LoopBusinessRows(childrows)
        Next row
    End Sub

    ''' <summary>
    ''' Clears every tick in the given rows and all of their descendants, using the same recursion
    ''' as the insert walks, so nothing stays selected at any depth.
    ''' </summary>
    Private Sub UncheckRows(ByVal rows As Janus.Windows.GridEX.GridEXRow())
        Dim row As Janus.Windows.GridEX.GridEXRow
        Dim childrows() As Janus.Windows.GridEX.GridEXRow
        For Each row In rows
            If row.IsChecked Then
                row.IsChecked = False
            End If
            'a recursive call into itself to check children
            childrows = row.GetChildRows()
            UncheckRows(childrows)
        Next row
    End Sub

    ''' <summary>
    ''' Builds one SELECT from two inputs: FullPath picks the document-type ID list, and
    ''' DictionaryMode picks the table and columns. Every mode but dmEvent runs its query once at
    ''' the end; dmEvent runs two queries and returns early.
    ''' </summary>
    Public Function SelectedDataGet(DictionaryMode As CBLDictionary.DictionaryModesEnum,
                                    FullPath As String) As DataSet

        Dim sSQL As String
        Dim ds As New DataSet
        Dim sDocumentTypeList As String
        ' Every path test uses > 0, so a phrase counts only when it appears after the first
        ' character of FullPath; the dmID and dmAltID tests further down use >= 0 instead.
        If FullPath.IndexOf("All Censuses") > 0 Then
            'census
            If DictionaryMode = CBLDictionary.DictionaryModesEnum.dmDistrict Then
                ' The ID lists are pasted verbatim into IN (...) clauses below, so each entry must
                ' be a numeric literal; spaces around the commas do not affect the SQL.
                sDocumentTypeList = "29 ,30 ,31 ,32 ,33 ,34 ,35 ,36 ,37 ,38 ,39 ,40 ,41 ,42 ,43"
            ElseIf DictionaryMode = CBLDictionary.DictionaryModesEnum.dmParish Then
                sDocumentTypeList = "22 ,23 ,24 ,25 ,26 ,27 ,28 ,47 ,48 ,49 ,50, 139"
            ElseIf DictionaryMode = CBLDictionary.DictionaryModesEnum.dmTownship Then
                sDocumentTypeList =
                    "22 ,23 ,24 ,25 ,26 ,27 ,28 ,51 ,52 ,53 ,54 ,55 ,56 ,57 ,58 ,59 ,60 ,61 ,62 ,63 ,64 ,65 ,66 ,67 ,68 ,69 ,70 ,71 ,72 ,73 ,74 ,75 ,76 ,77 ,78 ,79 ,80 ,81 ,82 ,83 ,84 ,85 ,86 ,87 ,88 ,89 ,90 ,91 ,92 ,93, 3,103,104,105,106,107,108,109,110,111,126,138,139,140,141"
            Else
                ' Under the census path, dmDistrict, dmParish and dmTownship each get their own
                ' list, and every other mode gets this combined list.
                sDocumentTypeList =
                    "22 ,23 ,24 ,25 ,26 ,27 ,28 ,29 ,30 ,31 ,32 ,33 ,34 ,35 ,36 ,37 ,38 ,39 ,40 ,41 ,42 ,43 ,44 ,45 ,46 ,47 ,48 ,49 ,50 ,51 ,52 ,53 ,54 ,55 ,56 ,57 ,58 ,59 ,60 ,61 ,62 ,63 ,64 ,65 ,66 ,67 ,68 ,69 ,70 ,71 ,72 ,73 ,74 ,75 ,76 ,77 ,78 ,79 ,80 ,81 ,82 ,83 ,84 ,85 ,86 ,87 ,88 ,89 ,90 ,91 ,92 ,93, 3,103,104,105,106,107,108,109,110,111,126,138,139,140,141"
            End If
        ElseIf FullPath.IndexOf("All Census Substitutes") > 0 Then
            'census substitute
            sDocumentTypeList = " 6,7,8,9,10,120,121,122,123,124,125"
        ElseIf FullPath.IndexOf("Directories") > 0 Then
            'census substitute
            sDocumentTypeList = "6,120,121,122,123,124,125"
        ElseIf FullPath.IndexOf("Tax Records") > 0 Then
            'census substitute
            sDocumentTypeList = "8"
        ElseIf FullPath.IndexOf("All Documents") > 0 Then
            'vital records
            sDocumentTypeList = "2,11,12,13,14,15,16,17,18,19,20,21"
        ElseIf FullPath.IndexOf("All Images") > 0 Then
            'image
            sDocumentTypeList = "127,128,129,130"
        ElseIf FullPath.IndexOf("All Maps") > 0 Then
            'map
            sDocumentTypeList = "129,130"
        ElseIf FullPath.IndexOf("All Photos with People") > 0 Then
            'photo with people
            sDocumentTypeList = "127,128"
        ElseIf FullPath.IndexOf("All Photos") > 0 Then
            'photo with or without people
            sDocumentTypeList = "127,128"
        ElseIf FullPath.IndexOf("All Research Logs") > 0 Then
            'research log
            sDocumentTypeList = "4,135,136,137"
        Else
            ' Paths that match none of the phrases leave the list empty; modes that never use the
            ' list, such as the "All People" surname query or dmID, still work in this case.
            sDocumentTypeList = ""
        End If
        ' Clears any parameters left on the shared command object, because every statement here is
        ' plain text with no parameters.
        gclsDAClooz.mcomCommand.Parameters.Clear()
        Select Case DictionaryMode
            ' The place-name modes share one pattern: keep only the table rows whose ID appears on
            ' at least one tblDocuments row with a listed document type, and sort by name.
            Case CBLDictionary.DictionaryModesEnum.dmCities
                sSQL = "Select * from tblCities where CityID IN (Select DISTINCT CityID from tblDocuments " &
                       "WHERE DocumentTypeID IN (" & sDocumentTypeList & ")) Order By City"
            Case CBLDictionary.DictionaryModesEnum.dmTownship
                sSQL = "Select * from tblTownship where TownshipID IN (Select DISTINCT " &
                       "TownshipID from tblDocuments WHERE DocumentTypeID IN (" & sDocumentTypeList & ")) " &
                       "Order By Township"
            Case CBLDictionary.DictionaryModesEnum.dmParish
                sSQL = "Select * from tblParish where ParishID IN (Select DISTINCT ParishID from " &
                       "tblDocuments WHERE DocumentTypeID IN (" & sDocumentTypeList & ")) Order By Parish"
            Case CBLDictionary.DictionaryModesEnum.dmDistrict
                sSQL = "Select * from tblDistrict where DistrictID IN (Select DISTINCT DistrictID from " &
                       "tblDocuments WHERE DocumentTypeID IN (" & sDocumentTypeList & ")) Order By District"
            Case CBLDictionary.DictionaryModesEnum.dmCounty
                sSQL = "Select * from tblCounty where CountyID IN (Select DISTINCT CountyID from " &
                       "tblDocuments WHERE DocumentTypeID IN (" & sDocumentTypeList & ")) Order By County"
            Case CBLDictionary.DictionaryModesEnum.dmState
                sSQL = "Select * from tblState where StateID IN (Select DISTINCT StateID from " &
                       "tblDocuments WHERE DocumentTypeID IN (" & sDocumentTypeList & ")) Order By State"
            Case CBLDictionary.DictionaryModesEnum.dmCountry
                sSQL = "Select * from tblCountry where CountryID IN (Select DISTINCT CountryID from " &
                       "tblDocuments WHERE DocumentTypeID IN (" & sDocumentTypeList & ")) Order By Country"
            Case CBLDictionary.DictionaryModesEnum.dmYears
                ' The year is selected twice so that, once AddSelectColumn hides the first column,
                ' a visible copy is still left in the grid; the same doubling is used by the other
                ' single-value modes below.
                sSQL = "Select DISTINCT Year, Year from tblDocuments WHERE Year IS NOT NULL AND " &
                       "Year<>"""" AND DocumentTypeID IN(" & sDocumentTypeList & ") order by Year"
            Case CBLDictionary.DictionaryModesEnum.dmPersonalFileNumber
                sSQL = "Select DISTINCT PersonalFileID, PersonalFileID from tblDocuments WHERE " &
                       "DocumentTypeID IN(" & sDocumentTypeList & ")  order by PersonalFileID"
            Case CBLDictionary.DictionaryModesEnum.dmPhotoFile
                ' The inner join keeps only photo files that have at least one linked person, and
                ' DISTINCT collapses the repeats that appear when several people share one file.
                If FullPath.IndexOf("All Photos with People") > 0 Then
                    sSQL = "Select DISTINCT PhotoFile, " &
                           "PhotoFile from tblPhotoFiles f INNER JOIN tblPeoplePhotoLink pfl ON " &
                           "f.PhotoFileID=pfl.PhotoFileID WHERE f.DocumentTypeID IN (" & sDocumentTypeList &
                           ") order by PhotoFile"
                Else
                    sSQL = "Select DISTINCT PhotoFile, " &
                           "PhotoFile from tblPhotoFiles WHERE DocumentTypeID IN (" & sDocumentTypeList & ") order by PhotoFile"
                End If
            Case CBLDictionary.DictionaryModesEnum.dmLogID
                ' The second copy of [SD] is given the alias Log ID, so the visible grid column
                ' gets that header, while rows with a null or empty [SD] are left out.
                sSQL = "Select DISTINCT [SD],[SD] AS [Log ID]  from tblDocuments WHERE " &
                       "[SD] IS NOT NULL AND [SD]<>"""" AND DocumentTypeID IN (" & sDocumentTypeList & ") order by [SD]"
            Case CBLDictionary.DictionaryModesEnum.dmSurnamePeople
                'only relevant for all censuses, all census substitute, or all documents
                If FullPath.IndexOf("All Censuses") > 0 Then
                    sSQL = "SELECT DISTINCT Surname,Surname FROM tblPeople WHERE PersonID IN (SELECT DISTINCT PersonID FROM qryReportCensus) ORDER BY Surname"
                ElseIf FullPath.IndexOf("All Census Substitutes") > 0 Then
                    sSQL = "SELECT DISTINCT Surname,Surname FROM tblPeople WHERE PersonID IN (SELECT PersonID FROM tblPeopleFileLinkCensusSubst) ORDER BY Surname"
                ElseIf FullPath.IndexOf("All Documents") > 0 Then
                    sSQL = "SELECT DISTINCT Surname,Surname FROM tblPeople WHERE PersonID IN (SELECT PersonID FROM tblPeopleFileLinkDocument WHERE DocumentTypeID IN (" & sDocumentTypeList & ")) ORDER BY Surname"
                ElseIf FullPath.IndexOf("All Photos with People") > 0 Then
                    ' This branch uses literal IDs instead of sDocumentTypeList, but for this path
                    ' the list holds the same two values.
                    sSQL = " SELECT DISTINCT Surname,Surname FROM tblPeople WHERE PersonID IN (SELECT PersonID FROM tblPeoplePhotoLink INNER JOIN tblPhotoFiles ON tblPeoplePhotoLink.PhotofileID=tblPhotoFiles.PhotofileID WHERE tblPhotoFiles.DocumentTypeID IN (127,128)) ORDER BY Surname"
                ElseIf FullPath.IndexOf("All Research Logs") > 0 Then
                    sSQL = "SELECT DISTINCT Surname,Surname FROM tblPeople WHERE PersonID IN (SELECT PersonID FROM tblPeopleFileLinkDocument WHERE DocumentTypeID IN (" & sDocumentTypeList & ")) ORDER BY Surname"
                ElseIf FullPath.IndexOf("All People") > 0 Then
                    sSQL = "SELECT DISTINCT Surname,Surname FROM tblPeople ORDER BY Surname"
                End If
            Case CBLDictionary.DictionaryModesEnum.dmSubject
                sSQL = "Select * from tblSubject where SubjectID IN (Select DISTINCT SubjectID from " &
                       "tblPhotofiles WHERE DocumentTypeID IN (" & sDocumentTypeList & ")) Order By Subject"
            Case CBLDictionary.DictionaryModesEnum.dmEvent
                ' "All Photos" also matches paths containing "All Photos with People", and both
                ' end up with the same two IDs.
                If FullPath.IndexOf("All Images") > 0 Then
                    sSQL = "Select EventID from tblPhotoFiles WHERE DocumentTypeID IN (127,128,129,130)"
                ElseIf FullPath.IndexOf("All Maps") > 0 Then
                    sSQL = "Select EventID from tblPhotoFiles WHERE DocumentTypeID IN (129,130)"
                ElseIf FullPath.IndexOf("All Photos") > 0 Then
                    sSQL = "Select EventID from tblPhotoFiles WHERE DocumentTypeID IN (127,128)"
                Else
                    sSQL = "Select EventID from tblDocuments WHERE DocumentTypeID IN (" & sDocumentTypeList &
                           ")"
                End If
                ' First pass: collect the event IDs of the matching files or documents, so they
                ' can become the IN list of the second query.
                ds = gclsDAClooz.SQLExecute(sSQL)
                Dim sParameter As String = ""
                If ds.Tables(0).Rows.Count > 0 Then

                    For Each row As DataRow In ds.Tables(0).Rows
                        ' Null IDs are skipped, and each ID that is kept is followed by a comma;
                        ' for example, rows 4, NULL, 9 build "4,9," and the trim below turns it
                        ' into "4,9".
                        If Not IsDBNull(row(0)) Then sParameter += row(0) & ","
                    Next row
                    If sParameter.EndsWith(",") Then
                        sParameter = sParameter.Substring(0, sParameter.Length - 1)
                    End If
                End If
                If sParameter = "" Then
                    ' With no event ID found a value is still put inside IN (...), so the second
                    ' query stays well formed.
                    sParameter = "-1"
                End If
                ' Only event types that are actually used are returned, as ID and name pairs
                ' sorted by name.
                sSQL = "Select IDET, EventType From tblET WHERE IDET IN (" & sParameter &
                       ") Order by EventType"
                ds = gclsDAClooz.SQLExecute(sSQL)
                ' Returns here, so the shared execute at the end of the function is not run a
                ' second time for this mode.
                Return ds
            Case CBLDictionary.DictionaryModesEnum.dmID
                ' "People" is tested before "Business", so a path that contains both picks the
                ' people table.
                If FullPath.IndexOf("People") >= 0 Then
                    sSQL = "Select DISTINCT PersonID, PersonID AS [Person ID] from tblPeople Order By PersonID"
                ElseIf FullPath.IndexOf("Business") >= 0 Then
                    sSQL =
                        "Select DISTINCT BusinessID, BusinessID AS [Business ID] from tblBusiness Order By BusinessID"
                End If
            Case CBLDictionary.DictionaryModesEnum.dmAltID
                If FullPath.IndexOf("People") >= 0 Then
                    sSQL =
                        "Select DISTINCT AlternatePersonID, AlternatePersonID AS [Alternate Person ID] from tblPeople Order By AlternatePersonID"
                ElseIf FullPath.IndexOf("Business") >= 0 Then
                    sSQL =
                        "Select DISTINCT AlternateBusinessID, AlternateBusinessID AS [Alternate Business ID] from tblBusiness Order By AlternateBusinessID"
                End If
            Case CBLDictionary.DictionaryModesEnum.dmBusiness
                sSQL =
                    "Select DISTINCT [Business/Organization Name], [Business/Organization Name] from tblBusiness Order By [Business/Organization Name]"
            Case CBLDictionary.DictionaryModesEnum.dmName
                sSQL =
                    "Select DISTINCT [Owner Name], [Owner Name] from tblBusiness Order By [Owner Name]"
        End Select
        ' A single execute serves every mode that reaches this point.
        ds = gclsDAClooz.SQLExecute(sSQL)
        Return ds
    End Function


    ''' <summary>
    ''' Grid filters are removed on every close attempt. AddHandlerToComboEditBox is called with
    ''' False only while e.Cancel is still False, so it runs only if nothing earlier in the close
    ''' has cancelled it.
    ''' </summary>
    Private Sub frmReport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        grdMain.RemoveFilters()
        If e.Cancel = False Then
            AddHandlerToComboEditBox(Me, False)
        End If
    End Sub

    ''' <summary>
    ''' Only data records in the people view are touched; group and header rows pass through
    ''' unchanged.
    ''' </summary>
    Private Sub grdMain_LoadingRow(sender As Object, e As Janus.Windows.GridEX.RowLoadEventArgs) _
        Handles grdMain.LoadingRow
        If menmViewType = CBLCommon.enmViewTypes.vtPeople AndAlso e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            Dim pBirth As String
            Dim pDeath As String
            Dim pMarriage As String
            Dim pSync As String
            With CType(e.Row.DataRow.Row, DataRow)
                ' DBNull values become empty strings so the text cells below always get a String;
                ' IIf evaluates both arms, which is harmless here because reading .Item has no
                ' side effect.
                pBirth = IIf(IsDBNull(.Item("BirthYear")), "", .Item("BirthYear"))
                pDeath = IIf(IsDBNull(.Item("DeathYear")), "", .Item("DeathYear"))
                pMarriage = IIf(IsDBNull(.Item("MarriageYear")), "", .Item("MarriageYear"))
                pSync = IIf(IsDBNull(.Item("SyncID")), "", .Item("SyncID"))
            End With
            e.Row.Cells("SortBirth").Text = pBirth
            e.Row.Cells("SortDeath").Text = pDeath
            e.Row.Cells("SortMarriage").Text = pMarriage
            ' SyncID is shown in the form PaddedStr returns for a length of 7, not as the raw
            ' value.
            e.Row.Cells("SyncID").Text = PaddedStr(pSync, 7)
        End If
    End Sub

    Private Sub AltIDComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles AltIDComboBox.SelectedIndexChanged
        ' Keeps the selected index in mAltIDItem so code outside this handler can read it without
        ' going back to the combo box.
        mAltIDItem = AltIDComboBox.SelectedIndex
    End Sub

    ''' <summary>
    ''' Every menu item starts hidden, and they are shown only for the people view when
    ''' mShowAltColMenu is set; otherwise e.Cancel stops the menu from opening at all.
    ''' </summary>
    Private Sub grdMainContextMenu_Opening(sender As Object, e As CancelEventArgs) _
        Handles grdMainContextMenu.Opening
        ShowAlternateIDToolStripMenuItem.Visible = False
        SyncIDToolStripMenuItem1.Visible = False
        SyncIDToolStripMenuItem2.Visible = False
        SyncIDToolStripMenuItem3.Visible = False
        SyncIDToolStripMenuItem4.Visible = False
        If menmViewType = CBLCommon.enmViewTypes.vtPeople And mShowAltColMenu = True Then
            ShowAlternateIDToolStripMenuItem.Visible = True
            SyncIDToolStripMenuItem1.Visible = True
            SyncIDToolStripMenuItem2.Visible = True
            SyncIDToolStripMenuItem3.Visible = True
            SyncIDToolStripMenuItem4.Visible = True

            ' Each check mark mirrors one bit of gbAlternateIDType, so the menu always shows the
            ' stored mask as it is when the menu opens.
            If (gbAlternateIDType And eIDType.None) > 0 Then
                ShowAlternateIDToolStripMenuItem.Checked = True
            Else
                ShowAlternateIDToolStripMenuItem.Checked = False
            End If
            If (gbAlternateIDType And eIDType.RIN) > 0 Then
                SyncIDToolStripMenuItem1.Checked = True
            Else
                SyncIDToolStripMenuItem1.Checked = False
            End If
            If (gbAlternateIDType And eIDType.UserRef) > 0 Then
                SyncIDToolStripMenuItem2.Checked = True
            Else
                SyncIDToolStripMenuItem2.Checked = False
            End If
            If (gbAlternateIDType And eIDType.AFN) > 0 Then
                SyncIDToolStripMenuItem3.Checked = True
            Else
                SyncIDToolStripMenuItem3.Checked = False
            End If
            If (gbAlternateIDType And eIDType.FSID) > 0 Then
                SyncIDToolStripMenuItem4.Checked = True
            Else
                SyncIDToolStripMenuItem4.Checked = False
            End If

            ' An ID type missing from gbAvailableIDTypes has its item unchecked and hidden, even
            ' if its bit is set in gbAlternateIDType, so the user cannot pick a type that is not
            ' available.
            If (gbAvailableIDTypes And eIDType.RIN) = 0 Then
                If SyncIDToolStripMenuItem1.Checked = True Then
                    SyncIDToolStripMenuItem1.Checked = False
                End If
                SyncIDToolStripMenuItem1.Visible = False
            End If

            If (gbAvailableIDTypes And eIDType.UserRef) = 0 Then
                If SyncIDToolStripMenuItem2.Checked = True Then
                    SyncIDToolStripMenuItem2.Checked = False
                End If
                SyncIDToolStripMenuItem2.Visible = False
            End If
            If (gbAvailableIDTypes And eIDType.AFN) = 0 Then
                If SyncIDToolStripMenuItem3.Checked = True Then
                    SyncIDToolStripMenuItem3.Checked = False
                End If
                SyncIDToolStripMenuItem3.Visible = False
            End If
            If (gbAvailableIDTypes And eIDType.FSID) = 0 Then
                If SyncIDToolStripMenuItem4.Checked = True Then
                    SyncIDToolStripMenuItem4.Checked = False
                End If
                SyncIDToolStripMenuItem4.Visible = False
            End If
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The Checked value read here decides whether the bit is added or removed. The new mask is
    ''' stored with SystemDBAltIDTypeSet and only then is the people view rebuilt.
    ''' </summary>
    Private Sub ShowAlternateIDToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles ShowAlternateIDToolStripMenuItem.Click
        If ShowAlternateIDToolStripMenuItem.Checked = True Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.None
        Else
            ' The mask subtracts the bit only when gbAvailableIDTypes has it, because subtracting
            ' a bit that is not set would change other bits. ANDing with that mask clears the bit
            ' and also drops any bit that is not available; for example, if RIN and AFN are
            ' available and only AFN is unticked, the result keeps just RIN.
            gbAlternateIDType = gbAlternateIDType And
                                IIf((gbAvailableIDTypes And eIDType.None) > 0, gbAvailableIDTypes - eIDType.None,
                                    gbAvailableIDTypes)
        End If

        SystemDBAltIDTypeSet(gbAlternateIDType)

        CreateView(CBLCommon.enmViewTypes.vtPeople, CBLDoc.DocTypeEnum.dtNothing, "")
    End Sub

    Private Sub SyncIDToolStripMenuItem1_Click(sender As Object, e As EventArgs) _
        Handles SyncIDToolStripMenuItem1.Click
        If SyncIDToolStripMenuItem1.Checked = True Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.RIN
        Else
            ' Same clear-by-mask step as the handler above, applied to the RIN bit.
            gbAlternateIDType = gbAlternateIDType And
                                IIf((gbAvailableIDTypes And eIDType.RIN) > 0, gbAvailableIDTypes - eIDType.RIN,
                                    gbAvailableIDTypes)
        End If

        SystemDBAltIDTypeSet(gbAlternateIDType)

        CreateView(CBLCommon.enmViewTypes.vtPeople, CBLDoc.DocTypeEnum.dtNothing, "")
    End Sub

    Private Sub SyncIDToolStripMenuItem2_Click(sender As Object, e As EventArgs) _
        Handles SyncIDToolStripMenuItem2.Click
        If SyncIDToolStripMenuItem2.Checked = True Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.UserRef
        Else
            ' Same clear-by-mask step, applied to the UserRef bit.
            gbAlternateIDType = gbAlternateIDType And
                                IIf((gbAvailableIDTypes And eIDType.UserRef) > 0, gbAvailableIDTypes - eIDType.UserRef,
                                    gbAvailableIDTypes)
        End If

        SystemDBAltIDTypeSet(gbAlternateIDType)

        CreateView(CBLCommon.enmViewTypes.vtPeople, CBLDoc.DocTypeEnum.dtNothing, "")
    End Sub

    Private Sub SyncIDToolStripMenuItem3_Click(sender As Object, e As EventArgs) _
        Handles SyncIDToolStripMenuItem3.Click
        If SyncIDToolStripMenuItem3.Checked = True Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.AFN
        Else
            ' Same clear-by-mask step, applied to the AFN bit.
            gbAlternateIDType = gbAlternateIDType And
                                IIf((gbAvailableIDTypes And eIDType.AFN) > 0, gbAvailableIDTypes - eIDType.AFN,
                                    gbAvailableIDTypes)
        End If

        SystemDBAltIDTypeSet(gbAlternateIDType)

        CreateView(CBLCommon.enmViewTypes.vtPeople, CBLDoc.DocTypeEnum.dtNothing, "")
    End Sub

    Private Sub SyncIDToolStripMenuItem4_Click(sender As Object, e As EventArgs) _
        Handles SyncIDToolStripMenuItem4.Click
        If SyncIDToolStripMenuItem4.Checked = True Then
            gbAlternateIDType = gbAlternateIDType Or eIDType.FSID
        Else
            ' Same clear-by-mask step, applied to the FSID bit; the stored mask is then saved and
            ' the people view is rebuilt, in the same order as the other handlers.
            gbAlternateIDType = gbAlternateIDType And
                                IIf((gbAvailableIDTypes And eIDType.FSID) > 0, gbAvailableIDTypes - eIDType.FSID,
                                    gbAvailableIDTypes)
        End If

        SystemDBAltIDTypeSet(gbAlternateIDType)

        CreateView(CBLCommon.enmViewTypes.vtPeople, CBLDoc.DocTypeEnum.dtNothing, "")
    End Sub
End Class

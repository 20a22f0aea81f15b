Imports Janus.Windows.GridEX

''' <summary>
''' Edits one lookup list at a time. The grid writes added, changed and deleted rows straight to the
''' database through one data adapter, and event types can also carry a link to an external event
''' name.
''' </summary>
Public Class frmDictionaries

#Region " Class Constants "

    Private Const MODULE_NAME As String = "frmDictionaries"
    '   Column Widths
    Private Const GRID_COL_ID_WIDTH As Integer = 50

#End Region

#Region " Class Variables "

    ''' <summary>
    ''' Selects the table, the query and the grid layout. ShowModal sets it before the grid is
    ''' filled.
    ''' </summary>
    Private menmDictionaryMode As CBLDictionary.DictionaryModesEnum

    Private mclsBLDict As CBLDictionary = New CBLDictionary
    Private mdsDataSet As DataSet = New DataSet
    Private mdaDataAdapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Set while AddingRecord pushes the new row into the data set, so the AddingRecord that this
    ''' push can raise again returns at once and does not assign a second ID.
    ''' </summary>
    Private mblnRecordAdded As Boolean
    Private mdbSync As New cDB_Sync

#End Region

#Region "Public Properties"

    Public Property DictionaryMode() As CBLDictionary.DictionaryModesEnum
        Get
            Return menmDictionaryMode
        End Get
        Set(ByVal Value As CBLDictionary.DictionaryModesEnum)
            menmDictionaryMode = Value
        End Set
    End Property

#End Region

#Region " Public Functions "

    ''' <summary>
    ''' Order matters: the mode must be set and the grid filled before ShowDialog, because the
    ''' title, columns and captions all come from the mode.
    ''' </summary>
    Public Sub ShowModal(ByVal DictMode As CBLDictionary.DictionaryModesEnum)

        Try
            ' Paired with the removal in FormClosing, which only runs when the close goes ahead.
            AddHandlerToComboEditBox(Me, True)

            menmDictionaryMode = DictMode

            FillGrid(menmDictionaryMode)

            Me.ShowDialog()

        Catch oExcept As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbNewLine & _
                   "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

#End Region

#Region " Private Functions "

    ''' <summary>
    ''' Rebuilds the data set and the grid columns from scratch for the given mode. It is also
    ''' called again after a repository edit and after a merge, so it must not depend on the grid's
    ''' earlier layout.
    ''' </summary>
    Private Sub FillGrid(ByVal DictMode As CBLDictionary.DictionaryModesEnum)

        Dim sSql As String
        Dim sSql_match As String = ""
        ' The command builder derives the adapter's insert, update and delete commands from
        ' whatever SelectCommand is set. That is why every query below selects the table's key
        ' column first.
        Dim dbCmdBld As New OleDb.OleDbCommandBuilder(mdaDataAdapter)

        Select Case DictMode
            Case CBLDictionary.DictionaryModesEnum.dmCities
                Me.Text = "Lists - Cities"
                sSql = "Select CityID, City from tblCities Order By CityID"
            Case CBLDictionary.DictionaryModesEnum.dmCountry
                Me.Text = "Lists - Countries"
                sSql = "Select CountryID, Country from tblCountry"
            Case CBLDictionary.DictionaryModesEnum.dmCounty
                Me.Text = "Lists - Counties"
                sSql = "Select CountyID, County from tblCounty"
            Case CBLDictionary.DictionaryModesEnum.dmEstablishment
                Me.Text = "Lists - Establishments"
                sSql = "Select EstablishmentID, Establishment from tblEstablishment"
            Case CBLDictionary.DictionaryModesEnum.dmFarm
                Me.Text = "Lists - Farms"
                sSql = "Select FarmID, Farm from tblFarm"
            Case CBLDictionary.DictionaryModesEnum.dmGiven
                Me.Text = "Lists - Given Names"
                sSql = "Select GivenID, AlternateGiven from tblGiven"
            Case CBLDictionary.DictionaryModesEnum.dmName
                Me.Text = "Lists - Names"
                sSql = "Select NameID, Name from tblName"
            Case CBLDictionary.DictionaryModesEnum.dmNationality
                Me.Text = "Lists - Nationalities"
                sSql = "Select NationalityID, Nationality from tblNationality"
            Case CBLDictionary.DictionaryModesEnum.dmOccupation
                Me.Text = "Lists - Occupations"
                sSql = "Select OccupationID, Occupation from tblOccupation"
            Case CBLDictionary.DictionaryModesEnum.dmParish
                Me.Text = "Lists - Parishes"
                sSql = "Select ParishID, Parish from tblParish"
            Case CBLDictionary.DictionaryModesEnum.dmPlace
                Me.Text = "Lists - Places"
                sSql = "Select PlaceID, Place from tblPlace"
            Case CBLDictionary.DictionaryModesEnum.dmRelationship
                Me.Text = "Lists - Relationships (Census)"
                sSql = "Select RelationID, Relation from tblRelation"
            Case CBLDictionary.DictionaryModesEnum.dmRole
                Me.Text = "Lists - Roles"
                sSql = "Select RoleID, Role from tblRole"
            Case CBLDictionary.DictionaryModesEnum.dmReligion
                Me.Text = "Lists - Religions"
                sSql = "Select ReligionID, Religion from tblReligion"
            Case CBLDictionary.DictionaryModesEnum.dmState
                Me.Text = "Lists - States"
                sSql = "Select StateID, State from tblState"
            Case CBLDictionary.DictionaryModesEnum.dmStreet
                Me.Text = "Lists - Streets"
                sSql = "Select StreetID, Street, StreetNo, FormerStreetName from tblStreet"
            Case CBLDictionary.DictionaryModesEnum.dmSurname
                Me.Text = "Lists - Surnames"
                sSql = "Select SurnameID, Surname from tblSurname"
            Case CBLDictionary.DictionaryModesEnum.dmTownship
                Me.Text = "Lists - Townships"
                sSql = "Select TownshipID, Township from tblTownship"
            Case CBLDictionary.DictionaryModesEnum.dmType
                Me.Text = "Lists - Types"
                sSql = "Select TypeID, Type from tblType"
            Case CBLDictionary.DictionaryModesEnum.dmDistrict
                Me.Text = "Lists - Districts"
                sSql = "Select DistrictID,District from tblDistrict"
            Case CBLDictionary.DictionaryModesEnum.dmSubject
                Me.Text = "Lists - Subjects"
                sSql = "Select SubjectID,Subject from tblSubject"
            Case CBLDictionary.DictionaryModesEnum.dmVillage
                Me.Text = "Lists - Villages"
                sSql = "Select VillageID,Village from tblVillage"
            Case CBLDictionary.DictionaryModesEnum.dmRepository
                Me.Text = "Lists - Repository"
                ' Sorted by name so that a newly added repository can be found by name after the
                ' reload in grdList_DoubleClick.
                sSql = "Select IDAR, AddrName from tblAR order by AddrName"
            Case CBLDictionary.DictionaryModesEnum.dmEvent
                Me.Text = "Lists - Events"
                ' A negative file ID means no synchronised file is active, so events show only two
                ' columns.
                If gbPrimeSyncFileID < 0 Then
                    sSql = "Select IDET, EventType from tblET"
                Else
                    'NOTE: the sSql_match needs 3 parameters passed in when it is used
                    sSql_match = "SELECT SyncID FROM tblSyncRecLink " & _
                                 "WHERE tblSyncRecLink.SyncFileID={0} AND " & _
                                 "tblSyncRecLink.CloozRecType={1} AND " & _
                                 "tblSyncRecLink.CloozID={2}"
                    ' Adds an empty ExtType column so the grid has a third column for the external
                    ' name. It is filled row by row after the Fill below, and without it the
                    ' assignment to dr.Item("ExtType") would fail.
                    sSql = "Select IDET, EventType, """" AS [ExtType] from tblET"
                End If
            Case CBLDictionary.DictionaryModesEnum.dmLocation
                Me.Text = "Lists - Locations"
                sSql = "Select IDLR, Location from tblLR"
            Case CBLDictionary.DictionaryModesEnum.dmItemType
                Me.Text = "Lists - Item Types"
                sSql = "SELECT ID, ItemType from tblItemType"

            Case CBLDictionary.DictionaryModesEnum.dmMediaType
                Me.Text = "Lists - Media Types"
                sSql = "SELECT ID, MediaType from tblMediaType"
        End Select

        Select Case DictMode
            Case CBLDictionary.DictionaryModesEnum.dmEvent, CBLDictionary.DictionaryModesEnum.dmLocation, CBLDictionary.DictionaryModesEnum.dmRepository
                mdaDataAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(sSql, gclsDAClooz.Connection)
            Case Else
                mdaDataAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(sSql, gclsDAClooz.Connection)
        End Select

        'Clear the data sets before refilling them so the they are not appended.
        mdsDataSet.Clear()
        ' The first Fill creates the table, and all later code reaches it as Tables(0).
        mdaDataAdapter.Fill(mdsDataSet)

        'Show the SyncFile's external event type
        If (DictMode = CBLDictionary.DictionaryModesEnum.dmEvent) And (gbPrimeSyncFileID >= 0) Then
            Dim oConn As OleDb.OleDbCommand
            Dim sRes As String

            oConn = gclsDAClooz.Connection.CreateCommand
            For Each dr As DataRow In mdsDataSet.Tables(0).Rows
                Dim nEventTypeID As Integer
                nEventTypeID = CInt(dr("IDET"))

                'Read the sync link
                Dim sLink As String
                ' Placeholders are sync file, record type and event type ID. For example, file 2
                ' and event type 15 give a query ending "SyncFileID=2 AND ... CloozID=15", with
                ' the record type in between.
                sLink = String.Format(sSql_match, gbPrimeSyncFileID, CInt(cDB_Sync.eSyncRecType.ExtEventType), nEventTypeID)
                oConn.CommandText = sLink
                sRes = Convert.ToString(oConn.ExecuteScalar)
                ' Nothing means no link row exists, and DBNull means the row has no SyncID. Both
                ' show as an empty external name.
                If IsDBNull(sRes) OrElse sRes = Nothing Then
                    'No link found
                    sRes = ""
                End If

                dr.Item("ExtType") = sRes
            Next
            ' Writing ExtType marks every row as modified. Accepting the changes resets them to
            ' unchanged, so the next adapter Update does not try to write every row back.
            mdsDataSet.Tables(0).AcceptChanges()
        End If

        'Initialize the Janus grid controls
        grdList.ClearStructure()
        ' The column count differs per mode, so the old structure is cleared and RetrieveStructure
        ' builds new columns from the table now bound.
        grdList.Refresh()
        grdList.SetDataBinding(mdsDataSet, mdsDataSet.Tables(0).TableName)
        grdList.RetrieveStructure()

        '   Disable first column editing
        grdList.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.NoEdit

        Select Case DictMode
            Case CBLDictionary.DictionaryModesEnum.dmRepository
                ' Repository names are changed only through the repository form opened by
                ' double-click.
                grdList.RootTable.Columns(1).EditType = Janus.Windows.GridEX.EditType.NoEdit

        End Select

        '   Set column widths
        '   First column is generic...the rest need to be based on the number of columns
        grdList.RootTable.Columns(0).Width = GRID_COL_ID_WIDTH
        grdList.RootTable.Columns(0).Caption = "ID"

        If DictMode = CBLDictionary.DictionaryModesEnum.dmRole Then grdList.RootTable.Columns(1).Caption = "Role"
        If DictMode = CBLDictionary.DictionaryModesEnum.dmRelationship Then grdList.RootTable.Columns(1).Caption = "Relationship"

        If DictMode = CBLDictionary.DictionaryModesEnum.dmStreet Then
            '   For streets...make the middle two columns the same width for street name, etc.
            grdList.RootTable.Columns(2).Width = 100
            ' Column 0 is 50 wide and column 2 is 100, and 150 is their sum. With a client width
            ' of 590, column 1 gets (590 - 150) / 2 = 220 and column 3 gets 590 - 50 - 220 - 100 =
            ' 220.
            grdList.RootTable.Columns(1).Width = (grdList.ClientSize.Width - 150) / 2
            grdList.RootTable.Columns(3).Width = grdList.ClientSize.Width - _
                grdList.RootTable.Columns(0).Width - grdList.RootTable.Columns(1).Width - _
                grdList.RootTable.Columns(2).Width
        ElseIf DictMode = CBLDictionary.DictionaryModesEnum.dmEvent Then
            '   For events ... divide the remaining space
            If (gbPrimeSyncFileID < 0) Then
                grdList.RootTable.Columns(1).Width = grdList.ClientSize.Width - grdList.RootTable.Columns(0).Width
                grdList.RootTable.Columns(1).Caption = "Event Type"
            Else
                ' Column 2 holds the external event name. Edits to it are saved as a sync link in
                ' RecordUpdated, not by the adapter.
                grdList.RootTable.Columns(1).Width = 200
                grdList.RootTable.Columns(1).Caption = "Clooz Event Type"
                grdList.RootTable.Columns(2).Width = grdList.ClientSize.Width - _
                                                     grdList.RootTable.Columns(1).Width - _
                                                     grdList.RootTable.Columns(0).Width
                grdList.RootTable.Columns(2).Caption = "External Event Type"
                grdList.RootTable.Columns(2).Bound = True
                ' Rebinds the rebuilt column to the ExtType field added in the query.
                grdList.RootTable.Columns(2).DataMember = "ExtType"
            End If
        Else
            grdList.RootTable.Columns(1).Width = grdList.ClientSize.Width - grdList.RootTable.Columns(0).Width
        End If

        Select Case DictMode
            Case CBLDictionary.DictionaryModesEnum.dmGiven
                grdList.RootTable.Columns(1).Caption = "Given Name"
        End Select

    End Sub

    ''' <summary>
    ''' Writes the new row to the database. For the modes whose IDs come from the database,
    ''' AddingRecord has already reloaded the table by the time this runs.
    ''' </summary>
    Private Sub grdList_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdList.RecordAdded

        Try
            'Add new record to database
            mdaDataAdapter.Update(mdsDataSet)
        Catch oExcept As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbNewLine & _
                   "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub grdList_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdList.RecordsDeleted

        Try
            'Delete selected record from database
            mdaDataAdapter.Update(mdsDataSet)
        Catch oExcept As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbNewLine & _
                   "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Returns the largest non-null value in the first column, 0 when the table has no rows, and -1
    ''' when there is no data set. A caller must add one itself to get an unused ID.
    ''' </summary>
    Public Function GetMaxID_List()

        Dim nMax As Integer
        Dim nNextID As Integer
        Dim dr As DataRow

        If mdsDataSet Is Nothing Then
            nNextID = -1
        Else
            nMax = 0

            For Each dr In mdsDataSet.Tables(0).Rows

                'Check if nMax > original Max
                If (Not IsDBNull(dr.Item(0))) AndAlso (dr.Item(0) > nMax) Then
                    'The next ID is nMax + 1...we will have to update the database next ID
                    nMax = dr.Item(0)
                End If

            Next
            nNextID = nMax
        End If

        Return nNextID

    End Function

    '   Check the first column in the Grid for a value and if none, then set it to the next appropriate number.
    '   At the same time add the new item to the list.
    '   Finally, select the new item in the list.

    Private Sub grdList_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdList.AddingRecord
        Dim nNextID As Integer
        Dim dr As DataRow

        Try
            ' Re-entry guard; see mblnRecordAdded.
            If mblnRecordAdded Then Exit Sub

            ' Scans the loaded rows for the highest ID. The new row itself has a null ID and is
            ' skipped. For example, IDs 3, 7 and 5 give 7, so the new row gets 8.
            nNextID = 0

            'Get the next max number for the Table
            For Each dr In mdsDataSet.Tables(0).Rows
                ' Check that value in first column of row is not Null and if not get the max value
                If (Not IsDBNull(dr.Item(0))) AndAlso (dr.Item(0) > nNextID) Then
                    'The next ID is nNextID + 1...we will have to update the database next ID
                    nNextID = dr.Item(0)
                End If

            Next

            ' These tables get their IDs from the database. The grid row holds -1 until the
            ' insert, and the real ID is read back afterwards. All other tables take the highest
            ' loaded ID plus one.
            Select Case menmDictionaryMode
                Case CBLDictionary.DictionaryModesEnum.dmEvent, _
                        CBLDictionary.DictionaryModesEnum.dmLocation, _
                        CBLDictionary.DictionaryModesEnum.dmRepository, _
                        CBLDictionary.DictionaryModesEnum.dmItemType, _
                        CBLDictionary.DictionaryModesEnum.dmMediaType, _
                        CBLDictionary.DictionaryModesEnum.dmRelationship

                    ' save the current row and set the ID to -1 which prevents the caller of the Add from needed the ID before saving the item.
                    ' This changes the values column from nothing to -1.  When the item is added to the database, the -1 is changed to an index number
                    ' and refreshed into the ID column.
                    grdList.GetRow.Cells(0).Value = -1

                Case Else
                    '   Add the ID to the current row before the update takes place
                    grdList.GetRow.Cells(0).Value = nNextID + 1

            End Select

            ' Must be set before UpdateData, which can raise AddingRecord again.
            mblnRecordAdded = True
            'Update the grid to reflect last row.  
            grdList.UpdateData()

            Select Case menmDictionaryMode
                Case CBLDictionary.DictionaryModesEnum.dmEvent, _
                        CBLDictionary.DictionaryModesEnum.dmLocation, _
                        CBLDictionary.DictionaryModesEnum.dmRepository, _
                        CBLDictionary.DictionaryModesEnum.dmItemType, _
                        CBLDictionary.DictionaryModesEnum.dmMediaType, _
                        CBLDictionary.DictionaryModesEnum.dmRelationship

                    ' Now assign the last id in the database (MAX ID) to the current grid row, ID column.
                    grdList.GetRow.Cells(0).Text = MComboFly.CloozIdentityGet()

                    '   Add the link for the external event name
                    If (menmDictionaryMode = CBLDictionary.DictionaryModesEnum.dmEvent) And (gbPrimeSyncFileID >= 0) Then
                        Dim nEventTypeID As Integer
                        Dim nLink As cDB_Sync.SyncLink
                        ' Reads back the ID just written into the cell, so the sync link points to
                        ' the database-assigned event type ID.
                        nEventTypeID = Integer.Parse(grdList.GetRow.Cells(0).Text)
                        nLink = Nothing
                        ' An empty external name is stored as an empty SyncID rather than skipped,
                        ' so every new event type gets a link row.
                        nLink.SyncID = IIf(String.IsNullOrEmpty(grdList.GetRow.Cells(2).Value), "", grdList.GetRow.Cells(2).Value.ToString)
                        nLink.SyncFileID = gbPrimeSyncFileID
                        nLink.CloozID = nEventTypeID
                        nLink.CloozRecType = cDB_Sync.eSyncRecType.ExtEventType
                        Call mdbSync.SyncLinkManage(frmMain.enmActionTypes.atAdd, nLink)
                    End If
                    'Requery the dataset table so the record just added can be deleted without error.
                    mdsDataSet.Clear()
                    ' After the refill, the new row holds its real ID and is unchanged. The refill
                    ' also resets every ExtType to empty, which is why the loop below reads the
                    ' links again.
                    mdaDataAdapter.Fill(mdsDataSet)

                    'Show the SyncFile's external event type
                    If (menmDictionaryMode = CBLDictionary.DictionaryModesEnum.dmEvent) And (gbPrimeSyncFileID >= 0) Then
                        Dim oConn As OleDb.OleDbCommand
                        Dim sRes As String

                        oConn = gclsDAClooz.Connection.CreateCommand
                        For Each dr In mdsDataSet.Tables(0).Rows
                            Dim nEventTypeID As Integer
                            nEventTypeID = CInt(dr("IDET"))

                            'Read the sync link
                            Dim sLink As String
                            Dim sSql_match As String
                            sSql_match = "SELECT SyncID FROM tblSyncRecLink " & _
                                         "WHERE tblSyncRecLink.SyncFileID={0} AND " & _
                                         "tblSyncRecLink.CloozRecType={1} AND " & _
                                         "tblSyncRecLink.CloozID={2}"
                            sLink = String.Format(sSql_match, gbPrimeSyncFileID, CInt(cDB_Sync.eSyncRecType.ExtEventType), nEventTypeID)
                            oConn.CommandText = sLink
                            sRes = Convert.ToString(oConn.ExecuteScalar)
                            If IsDBNull(sRes) OrElse sRes = Nothing Then
                                'No link found
                                sRes = ""
                            End If

                            dr.Item("ExtType") = sRes
                        Next
                        ' Same reason as in FillGrid: the filled ExtType values must not leave the
                        ' rows marked as modified.
                        mdsDataSet.Tables(0).AcceptChanges()
                    End If

                Case Else
                    'nothing to do here
            End Select
            ' Cleared at the end of a pass, and also on error, so later additions get an ID again.
            mblnRecordAdded = False

        Catch oExcept As Exception
            mblnRecordAdded = False
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbNewLine & _
                    "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
        End Try


    End Sub

    Private Sub grdList_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdList.RecordUpdated
        Dim nEventTypeID As Integer

        Try
            ' The link is keyed by the event type ID in column 0 and is saved before the adapter
            ' writes the row.
            If (menmDictionaryMode = CBLDictionary.DictionaryModesEnum.dmEvent) And (gbPrimeSyncFileID >= 0) Then
                'Store the link
                Dim nLink As cDB_Sync.SyncLink
                nEventTypeID = grdList.GetRow.Cells(0).Value
                nLink = mdbSync.SyncLinkGetByCloozID(gbPrimeSyncFileID, cDB_Sync.eSyncRecType.ExtEventType, nEventTypeID)
                nLink.SyncID = IIf(String.IsNullOrEmpty(grdList.GetRow.Cells(2).Value), "", grdList.GetRow.Cells(2).Value.ToString)
                nLink.SyncFileID = gbPrimeSyncFileID
                nLink.CloozID = nEventTypeID
                nLink.CloozRecType = cDB_Sync.eSyncRecType.ExtEventType
                ' A link ID below zero means no link exists yet for this event type, so one is
                ' added instead of updated.
                If nLink.ID >= 0 Then
                    Call mdbSync.SyncLinkManage(frmMain.enmActionTypes.atUpdate, nLink)
                Else
                    Call mdbSync.SyncLinkManage(frmMain.enmActionTypes.atAdd, nLink)
                End If
            End If

            'Update the master database from data-bound table - actually puts the updated record only back in the master table 
            mdaDataAdapter.Update(mdsDataSet)
        Catch oExcept As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbNewLine & _
                   "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub grdList_DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdList.DeletingRecords
        Dim aMsg() As String
        Dim sMsg As String = Nothing
        Dim nID As Integer
        Dim sItem As String

        Try
            ' The usage check and the sync link use the ID of the current row.
            nID = grdList.GetRow.Cells(0).Value
            aMsg = MDelete.CheckDictRecords(menmDictionaryMode, nID)

            If Not aMsg Is Nothing Then
                For Each sItem In aMsg
                    sMsg = sMsg + sItem + ControlChars.NewLine
                Next
                ' The delete is cancelled whenever CheckDictRecords returns any usage, whatever it
                ' lists.
                MsgBox("Selected record cannot be deleted because it is being used in this database.", MsgBoxStyle.Critical, "Delete record")
                e.Cancel = True
            Else
                If MsgBox("Selected record will be deleted.", MsgBoxStyle.OkCancel, "Delete Record") = MsgBoxResult.Cancel Then
                    e.Cancel = True
                End If

                'Delete the link - if exists
                If (Not e.Cancel) And (menmDictionaryMode = CBLDictionary.DictionaryModesEnum.dmEvent) And (gbPrimeSyncFileID >= 0) Then
                    Dim nLink As cDB_Sync.SyncLink
                    nLink = mdbSync.SyncLinkGetByCloozID(gbPrimeSyncFileID, cDB_Sync.eSyncRecType.ExtEventType, nID)
                    If nLink.ID >= 0 Then
                        Call mdbSync.SyncLinkManage(frmMain.enmActionTypes.atDelete, nLink)
                    End If
                End If
            End If

        Catch oExcept As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                    "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbNewLine & _
                    "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub


#End Region

#Region " Form Control Events "

    ''' <summary>
    ''' Closes without calling Update. Additions, edits and deletes already written by the grid
    ''' events stay in the database.
    ''' </summary>
    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' If Update fails, the error is shown and the form stays open, because Close is never reached.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click


        '   MAIN SEQUENCE
        '1)  Update the dataset table back to the database
        '2)  Close the dialog
        Try
            mdaDataAdapter.Update(mdsDataSet)
            Me.Close()
        Catch oExcept As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbNewLine & _
                   "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub grdList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdList.DoubleClick
        'Runs when a double-click event occurs on the grid control

        Try
            Dim eMode As frmMain.enmActionTypes

            Dim frmRepository As New frmRepository

            Select Case menmDictionaryMode
                Case CBLDictionary.DictionaryModesEnum.dmRepository
                    Dim nRow As Integer
                    Dim RepoName As String
                    nRow = grdList.Row

                    ' The new-row line at the bottom has no IDAR, which means a repository is
                    ' being added rather than updated.
                    If grdList.GetRow.Cells("IDAR").Value Is Nothing Then
                        'Adding one
                        eMode = frmMain.enmActionTypes.atAdd
                        ' -1 tells the repository form that there is no existing record.
                        frmRepository.ShowModal(eMode, -1, True)
                        RepoName = frmRepository.txtRepository.Text
                    Else
                        'Updating one
                        eMode = frmMain.enmActionTypes.atUpdate
                        Dim gc As GridEXCell
                        gc = grdList.GetRow.Cells("IDAR")
                        frmRepository.ShowModal(eMode, gc.Value, True)
                    End If

                    ' Only reload when the repository form reports a change, because reloading
                    ' rebuilds the grid and loses the position.
                    If frmRepository.DataNeedReRead Then
                        ' repositories may have been added or changed so read and display them again
                        Call FillGrid(CBLDictionary.DictionaryModesEnum.dmRepository)
                    End If

                    ' RepoName is read from the form before this point. It is set only in the add
                    ' branch and used only for the find below.
                    frmRepository = Nothing

                    'If record was UpDated, go back to the same record in the list - else find the repository
                    'that was just added - the repositories are sorted by name on the dictionary list.
                    'Don't select any other possible dictionary lists because we don't care what
                    'needs to happen there when this form is used to add a repository.
                    If eMode = frmMain.enmActionTypes.atUpdate Then
                        'Go back to same record
                        grdList.Row = nRow
                    Else
                        'Find the repository just added
                        grdList.Col = 1
                        ' Matches the exact name entered in the repository form against column 1,
                        ' which holds the repository name.
                        grdList.Find(grdList.CurrentColumn, ConditionOperator.Equal, RepoName, 1, 1)
                    End If


                Case Else
            End Select

        Catch oExcept As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbNewLine & _
                   "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub frmDictionaries_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Handlers are removed only if no other handler cancelled the close, so a form that stays
        ' open keeps them.
        If e.Cancel = False Then AddHandlerToComboEditBox(Me, False)
    End Sub

    Private Sub CheckUsageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckUsageToolStripMenuItem.Click
        Try
            Dim frmDictUsage As New frmDictUsage
            ' Both the text and the ID come from the current row, not from the selection.
            frmDictUsage.ShowModal(grdList.GetRow.Cells(1).Value.ToString, CInt(grdList.GetRow.Cells(0).Value), menmDictionaryMode)

        Catch oExcept As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
                   "Source: " & oExcept.TargetSite.ReflectedType.Name & "." & oExcept.TargetSite.Name & vbNewLine & _
                   "Description: " & oExcept.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub MergeItemsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MergeItemsToolStripMenuItem.Click
        Dim ialVMerge As frmDictMerge
        Dim ialVItem As GridEXSelectedItem
        Dim ialVSortKey As GridEXSortKey
        Dim ialVSortOrder As SortOrder
        Dim ialVSortColumn As Integer
        Dim ialVUseItems As ItemUseageCollection
        Dim ialVItemUsed As ItemUse
        Dim ialVKeyID As Integer

        '  This subroutine merges selected items together.
        '  On entry
        '       grdList should have multiple list items selected.

        '   MAIN SEQUENCE 
        '1)  Store the current sort on the grid so that it can be restored later
        '2)  Create an Item Usage list of all the selected items to be merged.
        '       2a. This is the list that is passed back to the Merge form
        '3)  Display the merge form
        '4)  On response from the merge form, reload the grid items since there will have been deletes and updates
        '5)  Locate the new item and highlight it in the list.

        If grdList.SelectedItems.Count > 1 Then

            '   Save the current sort to restore it at the end of this procedure (after reloading the grid)
            '   Note:  sort will not be able to be restored if the caption is not the same or does not exist
            If grdList.RootTable.SortKeys.Count > 0 Then
                ' The sort column is kept by index because FillGrid rebuilds the columns and the
                ' old column objects are no longer part of the grid. Only the first sort key is
                ' kept.
                ialVSortKey = grdList.RootTable.SortKeys.Item(0)
                ialVSortOrder = grdList.RootTable.SortKeys.Item(0).SortOrder
                ialVSortColumn = grdList.RootTable.SortKeys.Item(0).Column.Index
            End If

            '   Build up the Item Usage Collection from the selected items.
            '   This list will be passed on to the merge form...however, if merge is
            '   canceled, nothing is merged so no values change
            '   Build field and description from the row values.
            ialVUseItems = New ItemUseageCollection

            For Each ialVItem In grdList.SelectedItems

                ialVItemUsed = New ItemUse
                ' IDs are passed as text, and the result comes back the same way.
                ialVItemUsed.ID = grdList.GetRows(ialVItem.Position).Cells(0).Value.ToString
                ialVItemUsed.Description = grdList.GetRows(ialVItem.Position).Cells(1).Value.ToString

                ialVUseItems.Add(ialVItemUsed)
            Next

            '   Create a new form based on the selected use array calulated earlier
            '   The Item Usage array is passed by reference to the merge form which will
            '   place the original ItemUse array object back into the array storage.
            ialVMerge = New frmDictMerge
            ' The merge form gets the loaded table and writes its result into the first entry of
            ' ialVUseItems.
            Call ialVMerge.ShowModal(ialVUseItems, menmDictionaryMode, mdsDataSet.Tables(0))

            '   Display the merge form and take action based on the return
            If ialVMerge.DialogResult = Windows.Forms.DialogResult.OK Then
                '   Check the ID of the item when it is selected from the list.
                '   If it is <= 0 then there was a cancel.  If the ID was > 0, the new
                'item is the id that is returned.  Find it in the list.
                ialVKeyID = Integer.Parse(ialVUseItems.Item(0).ID)
                If ialVKeyID > 0 Then
                    Try
                        '  Reload the grid and the dataset
                        Call FillGrid(menmDictionaryMode)

                        '   Restore the sort order that was active on the's original grid list
                        If Not ialVSortKey Is Nothing Then
                            ' Re-adds the saved sort on the column at the same index in the
                            ' rebuilt grid.
                            grdList.RootTable.SortKeys.Add(New GridEXSortKey(grdList.RootTable.Columns(ialVSortColumn), ialVSortOrder))
                        End If

                        '   Find the new item which is set to ialVKeyID
                        Dim ialVColumn As GridEXColumn
                        Dim ialVFilter As GridEXFilterCondition
                        ialVColumn = grdList.RootTable.Columns(0) 'Find in the ID column
                        ialVFilter = New GridEXFilterCondition

                        'Column, Operator, Value
                        '   Just filter down to the new item
                        ialVFilter.AddCondition(New GridEXFilterCondition(ialVColumn, ConditionOperator.Equal, ialVKeyID))
                        ' Moves the grid to the surviving item by matching its ID in column 0.
                        grdList.Find(ialVFilter, -1, 1)
                    Catch oExcept As Exception
                        MessageBox.Show("Error locating new record in the list.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                End If
            End If
        Else
            MessageBox.Show("Select multiple items to merge together.", "Insufficient items selected for merge", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        '   Decide whether or not the context menu will open.
        '   1. If the database is empty, do not open the menu.
        '   2. If only one item is selected, do not allow a merge.

        If grdList.RecordCount = 0 Then
            ' With no records the menu does not open. The item setup below still runs but has no
            ' visible effect.
            e.Cancel = True
        End If

        MergeItemsToolStripMenuItem.Visible = True

        ' Merging needs at least two selected rows, and Check Usage works on a single row, so each
        ' option is enabled only in its own case.
        If grdList.SelectedItems.Count > 1 Then
            '   Show merge option
            MergeItemsToolStripMenuItem.Enabled = True
            MergeItemsToolStripMenuItem.Visible = True

            CheckUsageToolStripMenuItem.Enabled = False
            CheckUsageToolStripMenuItem.Visible = True
        Else
            '   Show merge option
            MergeItemsToolStripMenuItem.Enabled = False
            MergeItemsToolStripMenuItem.Visible = True

            CheckUsageToolStripMenuItem.Enabled = True
            CheckUsageToolStripMenuItem.Visible = True
        End If

        ' The Names list never shows this menu, so neither merge nor usage check is offered for
        ' it.
        If menmDictionaryMode = CBLDictionary.DictionaryModesEnum.dmName Then
            MergeItemsToolStripMenuItem.Enabled = False
            MergeItemsToolStripMenuItem.Visible = False

            CheckUsageToolStripMenuItem.Enabled = False
            CheckUsageToolStripMenuItem.Visible = False
            e.Cancel = True
        End If

    End Sub


#End Region


End Class

' Turns the people or businesses linked to one document into child nodes for a tree.
' GetChildPeopleBusinessbyDocument picks a stored query from the document type and the
' person/business flag and runs it through gclsDAClooz with three positional parameters. It then
' sorts the result's default view and appends one cTreeRecords per row to the caller's ChildIDs
' list, filling its display columns. The node's child count comes from GetChildCount against Tbl.
' The FileID parameter depends on the shared gbPrimeSyncFileID value.
Partial Friend Module MTreeLogic
#Region "Event Code"

#Region "Support Functions"
#Region "Data Retrieval"

    ''' <summary>
    ''' Appends nodes to ChildIDs and never clears it, so existing entries stay ahead of the new
    ''' ones. tr is the parent document node, and its ID, Level and DocType drive the query. Tbl is
    ''' only passed on to GetChildCount. With bBusiness False it builds person nodes and with True
    ''' business nodes. Document types with no matching query, or with no query for the chosen flag,
    ''' return without adding anything.
    ''' </summary>
    Private Sub GetChildPeopleBusinessbyDocument(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable, Optional ByVal bBusiness As Boolean = False)
        'Goal: Retrieve all the People (or Businesses if Business) associated with a Document
        Dim Rtn As Integer
        Dim ChildCount As Integer
        Dim DocType As CBLDoc.DocTypeEnum
        Dim ds As DataSet
        Dim dv As DataView
        Dim i As Integer
        Dim RecordID As Integer
        Dim ChildLevel As Integer
        Dim TypeRecord As eTypeRecord


        'Initialize
        ChildLevel = tr.Level
        ' Children sit one level below the document, so a parent at level 2 yields nodes at level
        ' 3. GetChildCount below is still given the parent's level, not this one.
        ChildLevel = (ChildLevel + 1)
        ' ChildCount is overwritten for every row in the loops, so this start value is never
        ' stored on a node.
        ChildCount = 0
        DocType = tr.DocType

        'want to pass this into the recordcount function
        If bBusiness Then
            ' This record type is stamped on every node created in this call.
            TypeRecord = eTypeRecord.Business
        Else
            TypeRecord = eTypeRecord.Person
        End If

        ' People queries are filtered by the prime sync file ID, while business queries always
        ' receive -1 in the same slot.
        RecordID = gbPrimeSyncFileID
        If bBusiness Then
            RecordID = -1
        End If

        Dim sqParams As New ArrayList
        Dim objParam As OleDb.OleDbParameter
        ' Photo and map documents name their key @PhotoFileID and all others @DocumentID, but both
        ' carry tr.ID. OLE DB binds parameters by position, so the order of the Add calls must
        ' match the query's parameter order.
        Select Case DocType
            Case CBLDoc.DocTypeEnum.dtMap, CBLDoc.DocTypeEnum.dtMapBus, CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtPhotoBus
                objParam = New OleDb.OleDbParameter("@PhotoFileID", tr.ID)
            Case Else
                objParam = New OleDb.OleDbParameter("@DocumentID", tr.ID)
        End Select
        sqParams.Add(objParam)
        objParam = New OleDb.OleDbParameter("FileID", RecordID)
        sqParams.Add(objParam)
        ' The third parameter is the Person sync record type for both the person and the business
        ' branch.
        objParam = New OleDb.OleDbParameter("@CloozRecType", cDB_Sync.eSyncRecType.Person)
        sqParams.Add(objParam)

        'Getting the DataSet
        Select Case DocType
            Case CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtPhotoBus, CBLDoc.DocTypeEnum.dtMap, CBLDoc.DocTypeEnum.dtMapBus
                If bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryAllBusinessByImage", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                Else
                    ds = gclsDAClooz.SPExecute("qryAllPeopleByImage", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If

            ' Research, generic documents and deeds share the same business and person queries.
            Case CBLDoc.DocTypeEnum.dtResearch
                If bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryBusinessFileLinkGetByDocumentID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                Else
                    ds = gclsDAClooz.SPExecute("qryPFLDocSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            Case CBLDoc.DocTypeEnum.dtGenericDocument, CBLDoc.DocTypeEnum.dtDeed
                If bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryBusinessFileLinkGetByDocumentID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                Else
                    ds = gclsDAClooz.SPExecute("qryPFLDocSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            ' Vital records, correspondence, naturalization, passenger lists and SSDI have only a
            ' person query.
            Case CBLDoc.DocTypeEnum.dtBirthRecord, CBLDoc.DocTypeEnum.dtDeathRecord, _
                                   CBLDoc.DocTypeEnum.dtCorrespondence, CBLDoc.DocTypeEnum.dtMarriageRecord, _
                                   CBLDoc.DocTypeEnum.dtFuneralRecord, CBLDoc.DocTypeEnum.dtNaturalization, _
                                   CBLDoc.DocTypeEnum.dtPassengerListEarly, CBLDoc.DocTypeEnum.dtPassengerListLater, _
                                   CBLDoc.DocTypeEnum.dtSSDI
                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLDocSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            ' Each census family (UK, German, Irish, French, Canadian, US) maps to its own person
            ' query, and most offer no business query.
            Case CBLDoc.DocTypeEnum.dtUK1841Census, _
            CBLDoc.DocTypeEnum.dtUK1851Census, CBLDoc.DocTypeEnum.dtUK1861Census, _
            CBLDoc.DocTypeEnum.dtUK1871Census, CBLDoc.DocTypeEnum.dtUK1881Census, _
            CBLDoc.DocTypeEnum.dtUK1891Census, CBLDoc.DocTypeEnum.dtUK1901Census, _
            CBLDoc.DocTypeEnum.dtUK1911Census
                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLUKCensusSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If

            Case CBLDoc.DocTypeEnum.dtNRW1801Census, CBLDoc.DocTypeEnum.dtNRW1865Census, _
                                   CBLDoc.DocTypeEnum.dtNRW1875Census, CBLDoc.DocTypeEnum.dtNRW1900Census, _
                                   CBLDoc.DocTypeEnum.dtIR1901Census, CBLDoc.DocTypeEnum.dtIR1911Census, _
                                   CBLDoc.DocTypeEnum.dtGR1819Census

                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLFORCensusSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            Case CBLDoc.DocTypeEnum.dtFR1831Census, _
            CBLDoc.DocTypeEnum.dtFR1836Census, CBLDoc.DocTypeEnum.dtFR1841Census, _
            CBLDoc.DocTypeEnum.dtFR1846Census, CBLDoc.DocTypeEnum.dtFR1851Census, _
            CBLDoc.DocTypeEnum.dtFR1856Census, CBLDoc.DocTypeEnum.dtFR1861Census, _
            CBLDoc.DocTypeEnum.dtFR1866Census, CBLDoc.DocTypeEnum.dtFR1872Census, _
            CBLDoc.DocTypeEnum.dtFR1876Census, CBLDoc.DocTypeEnum.dtFR1881Census, _
            CBLDoc.DocTypeEnum.dtFR1886Census, CBLDoc.DocTypeEnum.dtFR1891Census, _
            CBLDoc.DocTypeEnum.dtFR1896Census, CBLDoc.DocTypeEnum.dtFR1901Census
                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLFRCensusSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If

            Case CBLDoc.DocTypeEnum.dtCAN1836Census, _
            CBLDoc.DocTypeEnum.dtCAN1851Census, CBLDoc.DocTypeEnum.dtCAN1861Census, _
            CBLDoc.DocTypeEnum.dtCAN1871Census, CBLDoc.DocTypeEnum.dtCAN1881Census, _
            CBLDoc.DocTypeEnum.dtCAN1891Census, CBLDoc.DocTypeEnum.dtCAN1901Census, _
            CBLDoc.DocTypeEnum.dtCAN1911Census
                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLCANCensusSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            ' These later Canadian censuses reuse the same person query as the earlier Canadian
            ' ones.
            Case CBLDoc.DocTypeEnum.dtCAN1871MortCensus, _
            CBLDoc.DocTypeEnum.dtCAN1921Census, CBLDoc.DocTypeEnum.dtCAN1906Census, _
            CBLDoc.DocTypeEnum.dtCAN1921CensusNL, CBLDoc.DocTypeEnum.dtCAN1935CensusNL, _
            CBLDoc.DocTypeEnum.dtCAN1945CensusNL, CBLDoc.DocTypeEnum.dtCAN1916Census
                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLCANCensusSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If

            ' Agricultural, industrial, manufacturing and building Canadian censuses use the "A"
            ' variant query for people.
            Case CBLDoc.DocTypeEnum.dtCAN1861AgCensus, CBLDoc.DocTypeEnum.dtCAN1871AgCensus
                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLCANCensusASyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            ' The industrial census is the only Canadian type with a business query.
            Case CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus
                If bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPeopleFileLinkCANCensusGetByDocID_A_Business", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                Else
                    ds = gclsDAClooz.SPExecute("qryPFLCANCensusASyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            Case CBLDoc.DocTypeEnum.dtCAN1871ManCensus, CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, CBLDoc.DocTypeEnum.dtCAN1871BldgCensus
                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLCANCensusASyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            ' US censuses are split across the A–E query variants by year and schedule. These
            ' early population years and the 1870 mortality schedule use the base variant.
            Case CBLDoc.DocTypeEnum.dtUS1790Census, CBLDoc.DocTypeEnum.dtUS1810Census, CBLDoc.DocTypeEnum.dtUS1800Census, _
                                  CBLDoc.DocTypeEnum.dtUS1870MortCensus, CBLDoc.DocTypeEnum.dtUS1820Census, _
                                  CBLDoc.DocTypeEnum.dtUS1850Census, CBLDoc.DocTypeEnum.dtUS1860Census

                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLUSCensusSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            Case CBLDoc.DocTypeEnum.dtUS1830Census, CBLDoc.DocTypeEnum.dtUS1840Census, CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLUSCensusASyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If

            Case CBLDoc.DocTypeEnum.dtUS1850AgCensus, CBLDoc.DocTypeEnum.dtUS1850MortCensus, CBLDoc.DocTypeEnum.dtUS1860MortCensus, _
            CBLDoc.DocTypeEnum.dtUS1860AgCensus, CBLDoc.DocTypeEnum.dtUS1870AgCensus, _
            CBLDoc.DocTypeEnum.dtUS1870Census
                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLUSCensusBSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            ' Manufacturing schedules add a business query beside the "B" person query.
            Case CBLDoc.DocTypeEnum.dtUS1860ManCensus, _
                               CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1870ManCensus
                If bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPeopleFileLInkUSCensusGetByDocID_B_Business", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                Else
                    ds = gclsDAClooz.SPExecute("qryPFLUSCensusBSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If

            Case CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1890Census, CBLDoc.DocTypeEnum.dtUS1900Census, _
            CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, CBLDoc.DocTypeEnum.dtUS1930Census, _
            CBLDoc.DocTypeEnum.dtAllCensusesEveryMember, CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1880MortCensus, _
            CBLDoc.DocTypeEnum.dtUS1885MortCensus, CBLDoc.DocTypeEnum.dtUS1940Census
                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLUSCensusCSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLUSCensusDSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            Case CBLDoc.DocTypeEnum.dtUS1885AgCensus, CBLDoc.DocTypeEnum.dtUS1880AgCensus
                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLUSCensusESyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If

            ' Only the first of the two 1880/1885 manufacturing schedules has queries.
            Case CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1880ManCensus1
                If bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPeopleFileLinkUSCensusGetByDocID_E_Business", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                Else
                    ds = gclsDAClooz.SPExecute("qryPFLUSCensusESyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            ' The second schedule always produces no nodes, whatever bBusiness is.
            Case CBLDoc.DocTypeEnum.dtUS1885ManCensus2, CBLDoc.DocTypeEnum.dtUS1880ManCensus2
                ds = Nothing

            ' Directories, voter lists and Irish land records use the census-substitute person
            ' query only.
            Case CBLDoc.DocTypeEnum.dtDirPopulation, CBLDoc.DocTypeEnum.dtDirFarm, _
            CBLDoc.DocTypeEnum.dtDirectory, CBLDoc.DocTypeEnum.dtVotersList, _
            CBLDoc.DocTypeEnum.dtIrishTithe, CBLDoc.DocTypeEnum.dtIrishValuation, _
            CBLDoc.DocTypeEnum.dtDirSchool, _
            CBLDoc.DocTypeEnum.dtDirReligious

                If Not bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryPFLCenSubstSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If
            ' Business directories and tax records can list either businesses or people.
            Case CBLDoc.DocTypeEnum.dtDirBusFarm, CBLDoc.DocTypeEnum.dtTaxRecord, _
            CBLDoc.DocTypeEnum.dtDirBusPopulation
                If bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryBusinessFileLinkGetByDocumentID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                Else
                    ds = gclsDAClooz.SPExecute("qryPFLCenSubstSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If

            Case CBLDoc.DocTypeEnum.dtBuilding
                If bBusiness Then
                    ds = gclsDAClooz.SPExecute("qryBusinessFileLinkGetByDocumentID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                Else
                    ds = gclsDAClooz.SPExecute("qryPFLSyncByDocID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, sqParams)
                End If

            ' Any document type not listed above adds no children.
            Case Else
                Exit Sub
        End Select

        ' Reached with ds still Nothing whenever the chosen case ran no query, which ends the call
        ' with ChildIDs unchanged.
        If ds Is Nothing OrElse ds.Tables Is Nothing Then Exit Sub
        ' The table is named tblPeople in both the person and the business branch.
        ds.Tables(0).TableName = "tblPeople"
        ' Rows are read through this view, so nodes follow its sort order. The loops bound their
        ' index by the table's row count, which equals the view's count because no RowFilter is
        ' set here.
        dv = ds.Tables(0).DefaultView
        'sort the dataset order by name for peop,seq for sources
        If Not (DocType = CBLDoc.DocTypeEnum.dtBuilding Or DocType = CBLDoc.DocTypeEnum.dtResearch) And Not bBusiness Then
            If DocType = CBLDoc.DocTypeEnum.dtMap Or DocType = CBLDoc.DocTypeEnum.dtPhoto Then
                dv.Sort = "[Surname],[ID]"
            Else
                dv.Sort = "[Page],[Order],[ID]"
            End If
        ElseIf DocType = CBLDoc.DocTypeEnum.dtPhotoBus Or DocType = CBLDoc.DocTypeEnum.dtMapBus Then
            dv.Sort = "[Business/Organization Name],[ID]"
        End If
        Dim Drv As DataRowView
        Dim sData As String
        Dim bPoint As Boolean
        Dim sb2 As System.Text.StringBuilder
        Dim ctr As cTreeRecords
        If bBusiness Then
            ' The loop index is also passed as the node's first constructor argument, giving its
            ' position within this batch after sorting.
            For i = 0 To ds.Tables(0).Rows.Count - 1
                'get count of children then set it
                Drv = dv.Item(i)
                'get child count of the document
                ChildCount = GetChildCount(Tbl, _
                                    Drv("BusinessID"), tr.Level)

                ' ArrayList.Add returns the new item's index, which is used straight away to fetch
                ' the node back and fill its columns.
                Rtn = ChildIDs.Add(New cTreeRecords(i, _
                                                    Drv("BusinessID"), _
                                                    ChildLevel, 0, _
                                                    "BusinessID", _
                                                    TypeRecord, _
                                                    ChildCount))

                ctr = ChildIDs.Item(Rtn)
                ' Column1 holds the business ID as text, or an empty string when the field is
                ' null.
                ctr.Column1 = IIf(IsDBNull(Drv("BusinessID")), "", Drv("BusinessID")).ToString

                ctr.LinkID = Drv("ID")
                sb2 = New System.Text.StringBuilder
                ' Column2 is simply the name, or an empty string when none is recorded.
                sData = IIf(IsDBNull(Drv("Business/Organization Name")), "", Drv("Business/Organization Name"))
                If sData = "" Then
                    sb2.Append("")
                Else
                    sb2.Append(sData)
                End If
                ctr.Column2 = sb2.ToString
                sb2 = New Text.StringBuilder
                ' The "Owner: " prefix is added only when an owner name exists, so a missing owner
                ' leaves Column3 empty.
                sData = IIf(IsDBNull(Drv("Owner Name")), "", Drv("Owner Name"))
                If sData = "" Then
                    sb2.Append("")
                Else
                    sb2.Append("Owner: ")
                    sb2.Append(sData)
                End If
                ctr.Column3 = sb2.ToString
                sb2 = New Text.StringBuilder

                ' Opened 1900 and closed 1920 give "Opened: 1900, Closed: 1920", a closed date
                ' alone gives "Closed: 1920", and neither gives an empty Column4.
                sData = IIf(IsDBNull(Drv("Date Opened")), "", Drv("Date Opened"))
                If Not String.IsNullOrEmpty(sData) Then
                    sb2.Append(String.Format("Opened: {0}", sData))
                End If
                Dim closed As String = IIf(IsDBNull(Drv("Date Closed")), "", Drv("Date Closed"))
                If Not String.IsNullOrEmpty(closed) Then
                    If Not String.IsNullOrEmpty(sData) Then sb2.Append(", ")
                    sb2.Append(String.Format("Closed: {0}", closed))
                End If
                ctr.Column4 = sb2.ToString
                ctr.AltID = IIf(IsDBNull(Drv("Alternate ID")), "", Drv("Alternate ID"))
                ' Business nodes carry no sync IDs, so all four are set to empty strings.
                ctr.Sync1 = ""
                ctr.Sync2 = ""
                ctr.Sync3 = ""
                ctr.Sync4 = ""
            Next i
        Else
            ' Person rows fill the same node shape, with name, actual name and life-event columns.
            For i = 0 To ds.Tables(0).Rows.Count - 1
                'get count of children then set it
                Drv = dv.Item(i)
                'get child count of the document
                ChildCount = GetChildCount(Tbl, _
                                    Drv("PersonID"), tr.Level)

                Rtn = ChildIDs.Add(New cTreeRecords(i, _
                                                    Drv("PersonID"), _
                                                    ChildLevel, 0, _
                                                    "PersonID", _
                                                    TypeRecord, _
                                                    ChildCount))

                ctr = ChildIDs.Item(Rtn)
                ' Column1 holds the person ID as text, or an empty string when the field is null.
                ctr.Column1 = IIf(IsDBNull(Drv("PersonID")), "", Drv("PersonID")).ToString

                ctr.LinkID = Drv("ID")
                sb2 = New System.Text.StringBuilder
                ' Missing name parts are shown as six underscores, so surname "Smith" with no
                ' given name gives "Smith,______" and both missing gives "______,______". Given
                ' names follow a comma and space.
                sData = IIf(IsDBNull(Drv("Surname")), "", Drv("Surname"))
                If sData = "" Then
                    sb2.Append("______")
                Else
                    sb2.Append(sData)
                End If
                sData = IIf(IsDBNull(Drv("Given Name")), "", Drv("Given Name"))
                If sData = "" Then
                    sb2.Append(",______")
                Else
                    sb2.Append(", " & sData)
                End If
                ctr.Column2 = sb2.ToString
                sb2 = New Text.StringBuilder
                ' Column3 repeats the same underscore format with the actual surname and given
                ' name.
                sData = IIf(IsDBNull(Drv("ActualSurname")), "", Drv("ActualSurname"))
                If sData = "" Then
                    sb2.Append("______")
                Else
                    sb2.Append(sData)
                End If
                sData = IIf(IsDBNull(Drv("ActualGiven")), "", Drv("ActualGiven"))
                If sData = "" Then
                    sb2.Append(",______")
                Else
                    sb2.Append(", " & sData)
                End If
                ' Relation is read only for non-building documents. A non-empty relation is
                ' appended after another comma.
                If DocType <> CBLDoc.DocTypeEnum.dtBuilding Then
                    sData = IIf(IsDBNull(Drv("Relation")), "", Drv("Relation"))
                    If sData > "" Then
                        sb2.Append(", " & sData)
                    End If
                    ' On birth records only, a relation starting with "father" in any letter case
                    ' also gets the age appended. For example, "Jones, Tom, Father  (Age: 32)". An
                    ' empty relation never matches.
                    If DocType = CBLDoc.DocTypeEnum.dtBirthRecord And sData.ToLower.StartsWith("father") Then
                        sData = IIf(IsDBNull(Drv("Age")), "", Drv("Age"))
                        If sData > "" Then sb2.Append("  (Age: " & sData & ")")
                    End If
                End If
                ctr.Column3 = sb2.ToString
                sb2 = New Text.StringBuilder
                ' bPoint records whether an earlier event was written, so a ", " separator goes
                ' only between entries. Birth 1850 and death 1900 with no marriage give "b: 1850,
                ' d: 1900".
                bPoint = False
                sData = IIf(IsDBNull(Drv("BirthYear")), "", Drv("BirthYear"))
                If sData.Length > 0 Then
                    sb2.Append(String.Format("b: {0}", sData))
                    bPoint = True
                End If
                sData = IIf(IsDBNull(Drv("MarriageYear")), "", Drv("MarriageYear"))
                If sData.Length > 0 Then
                    If bPoint Then sb2.Append(", ")
                    sb2.Append(String.Format("m: {0}", sData))
                    bPoint = True
                End If
                ' Death is the last entry, so bPoint is not updated after it.
                sData = IIf(IsDBNull(Drv("DeathYear")), "", Drv("DeathYear"))
                If sData.Length > 0 Then
                    If bPoint Then sb2.Append(", ")
                    sb2.Append(String.Format("d: {0}", sData))
                End If
                ctr.Column4 = sb2.ToString
                ' The alternate ID and the four sync IDs are copied as they are, with null fields
                ' turned into empty strings.
                ctr.AltID = IIf(IsDBNull(Drv("Alternate ID")), "", Drv("Alternate ID"))
                ctr.Sync1 = IIf(IsDBNull(Drv("SyncID")), "", Drv("SyncID"))
                ctr.Sync2 = IIf(IsDBNull(Drv("SyncID2")), "", Drv("SyncID2"))
                ctr.Sync3 = IIf(IsDBNull(Drv("SyncID3")), "", Drv("SyncID3"))
                ctr.Sync4 = IIf(IsDBNull(Drv("SyncID4")), "", Drv("SyncID4"))
            Next i
        End If
    End Sub

#End Region '<-Data Retrieval

#End Region '<-Support Functions

#End Region '<-Event Code

End Module

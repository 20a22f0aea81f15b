' Converts people-to-document link records from the old database into the census-substitute and
' Canadian census tables of the new database. Each converter loads all Document and PeopleFileLink
' rows into one DataSet and joins them on PersonalFileID. It then clears its target tables and
' walks every Document with its linked rows, raising BeginRowConvertion and EndRowConvertion
' around each one and counting the rows written. The census-substitute path filters by the
' document type from DocInfoGet and saves a CBLCensus.CensusSubstDetails through CensusUpdate. The
' Canadian path filters by the country derived from the Document's Extra1.
Namespace Conversion
Partial Public Class clsConversion
    'для извещения о событиях в процессе конвертации (таймер)

    'объявление соединенных с базами об-ов


    '    **************************************************************************************************
    '    *********************************── ПЕРЕПИСЬ PeopleFileLink ***************************************
    '    **************************************************************************************************

#Region "Pepople File Link Census Subst"
    '-----------------------------------------------------------------------------------
    Private Function tblPeopleFileLinkCensusSubst(ByVal st As stTablesArray, ByVal oOldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection) As String
        'осуществляет перевод таблицы  Document  
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim r As DataRow
        Dim iCur As Integer
        Dim rl As DataRelation
        Dim rr As DataRow

        ' Set again for every child row; it decides both the filter below and which fields the row
        ' writer fills.
        Dim DocType As CBLDoc.DocTypeEnum

        Dim cmd As New System.Data.OleDb.OleDbCommand

        ds = New DataSet
        Dim cm As String = "select * from Document"
        Dim cn As String = "select * from PeopleFileLink"

        ' One adapter is reused by swapping its SelectCommand, and both tables are read whole into
        ' memory before anything is written.
        da.SelectCommand = New System.Data.OleDb.OleDbCommand(cm, oOldCloozConnect)
        da.Fill(ds, "Document")
        da.SelectCommand = New System.Data.OleDb.OleDbCommand(cn, oOldCloozConnect)
        da.Fill(ds, "PeopleFileLink")

        ' The relation adds no key constraints, so Add does not throw on a repeated Document
        ' PersonalFileID, and a PeopleFileLink row with no matching Document is passed over.
        rl = New DataRelation("rlDocument", ds.Tables("Document").Columns("PersonalFileID"), ds.Tables("PeopleFileLink").Columns("PersonalFileID"), False)
        ds.Relations.Add(rl)

        ' Called once per conversion, before the target table is cleared and before any row is
        ' handled.
        FillCountriesList()
        ' The target table is emptied first, so each run replaces earlier results instead of
        ' adding to them.
        ClearNewCloozTable(oNewCloozConnect, "tblPeopleFileLinkCensusSubst")


        ' A Document with no PeopleFileLink children contributes nothing; one with three children
        ' gives three conversion attempts.
        For Each r In rl.ParentTable.Rows
            'в этой табл typeid едино, поэтому находим его любым дочерним 
            For Each rr In r.GetChildRows("rlDocument")
                ' The type is read from the Document row r, not the child rr, so every child of
                ' one Document gets the same type.
                DocType = DocInfoGet(r, mdsEvent, "", "")

                ' Only these four types are converted; any other type is skipped with no events
                ' raised and no change to the count.
                Select Case DocType
                    Case CBLDoc.DocTypeEnum.dtDirPopulation, CBLDoc.DocTypeEnum.dtIrishValuation, _
                    CBLDoc.DocTypeEnum.dtTaxRecord, CBLDoc.DocTypeEnum.dtVotersList
                    'проверка валидности (отображаемых в списке) данных
                    RaiseEvent BeginRowConvertion(r, iCur)
                    ' The writer receives the next ordinal: after 3 successful rows,
                    ' BeginRowConvertion gets 3 and the writer gets 4.
                    If AddNewRowTo_tblPeopleFileLinkCensusSubst(r, rr, oNewCloozConnect, iCur + 1, DocType) = True Then
                        iCur += 1
                    End If
                    ' Raised after each attempt, and reports the count as it stands.
                    RaiseEvent EndRowConvertion(iCur)
                End Select
            Next
        Next
        ' The Integer count leaves through the String return type, so 12 rows become "12".
        Return iCur
    End Function

    ''' <summary>
    ''' Builds one census-substitute record from the Document row and its link row, then saves it
    ''' through CBLCensus; the result is True whenever CensusUpdate does not throw.
    ''' </summary>
    Private Function AddNewRowTo_tblPeopleFileLinkCensusSubst(ByVal OldRowD As DataRow, ByVal OldRowPFL As DataRow, ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection, ByVal i As Integer, Optional ByVal DocType As CBLDoc.DocTypeEnum = -1) As Boolean
        Dim DocID As Integer
        ' The new document ID is looked up by the old PersonalFileID through the new-database
        ' connection.
        DocID = GetDocumentID(OldRowPFL("PersonalFileID"), oNewCloozConnect)

        Dim cen As New CBLCensus

        Dim ID As Integer = -1
        Dim en As Integer

        ' The census link for the person is created before the details are filled in and saved.
        en = cen.CensusLink(DocType, DocID, OldRowPFL("PersonID"), "People", ID)

        Dim st As CBLCensus.CensusSubstDetails

        ' The record ID comes from MaxIDGet over the ID column of the target table.
        st.ID = MaxIDGet("tblPeopleFileLinkCensusSubst", "ID")
        st.DocumentID = DocID

        st.PersonID = OldRowPFL("PersonID")

        st.DocumentTypeID = DocType

        ' A null ID becomes 0: a DBNull SurnameID stores 0, and a value of 57 stores 57.
        st.SurnameID = IIf(IsDBNull(OldRowPFL("SurnameID")), 0, OldRowPFL("SurnameID"))
        st.GivenID = IIf(IsDBNull(OldRowPFL("GivenID")), 0, OldRowPFL("GivenID"))

        ' Concatenating with an empty string turns DBNull into an empty string, so text fields are
        ' never null.
        st.Page = OldRowPFL("Page") & ""
        st.Remarks = OldRowPFL("Remarks") & ""

        ' The date and user are stamped only when the mblnPFLEntered option is on and the row's
        ' Entered flag is True; otherwise GetDefDate and a blank user are used.
        If mblnPFLEntered = True Then
            If OldRowPFL("Entered") = True Then
                st.UpdateDate = Now.Date
                st.UpdatedBy = gstrUserName
            Else
                st.UpdateDate = GetDefDate()
                st.UpdatedBy = ""
            End If
        Else
            st.UpdateDate = GetDefDate()
            st.UpdatedBy = ""
        End If

        Select Case DocType
            Case CBLDoc.DocTypeEnum.dtIrishValuation
                ' The pensioner name is turned into a name-dictionary ID for ImmedLessorsID.
                st.ImmedLessorsID = GetDictID(CBLDictionary.DictionaryModesEnum.dmName, OldRowPFL("PensionerName"))
                ' Reference and Description are copied only when their options are set; otherwise
                ' these fields keep their structure defaults.
                If mblnPFLReference = True Then
                    st.MapRef = OldRowPFL("Reference") & ""
                End If
                If mblnPFLDescription = True Then
                    st.Desc = OldRowPFL("Description") & ""
                End If
                ' Area and value triplets are copied as text, column for column.
                st.ContA = OldRowPFL("Acres") & ""
                st.ContR = OldRowPFL("Rods") & ""
                st.ContP = OldRowPFL("Poles") & ""
                st.LandJ = OldRowPFL("Landp") & ""
                st.LandS = OldRowPFL("Lands") & ""
                st.LandD = OldRowPFL("Landd") & ""
                st.BuildJ = OldRowPFL("Buildingp") & ""
                st.BuildS = OldRowPFL("Buildings") & ""
                st.BuildD = OldRowPFL("Buildingd") & ""
                st.RailJ = OldRowPFL("Railwaysp") & ""
                st.RailS = OldRowPFL("Railwayss") & ""
                st.RailD = OldRowPFL("Railwayd") & ""
                st.TotalJ = OldRowPFL("Totalp") & ""
                st.TotalS = OldRowPFL("Totals") & ""
                st.TotalD = OldRowPFL("Totald") & ""

                ' For this type the location comes from the Document row, unlike the other branch,
                ' which reads it from the link row; TownShipID feeds TownlandID, Place2ID feeds
                ' ParishID and Place1ID feeds DistrictID.
                st.CityID = IIf(IsDBNull(OldRowD("CityID")), 0, OldRowD("CityID"))
                st.TownlandID = IIf(IsDBNull(OldRowD("TownShipID")), 0, OldRowD("TownShipID"))
                st.CountyID = IIf(IsDBNull(OldRowD("CountyID")), 0, OldRowD("CountyID"))
                st.ParishID = IIf(IsDBNull(OldRowD("Place2ID")), 0, OldRowD("Place2ID"))
                st.DistrictID = IIf(IsDBNull(OldRowD("Place1ID")), 0, OldRowD("Place1ID"))

                st.MapNo = OldRowD("OS") & ""



                ' Country is a fixed value here rather than read from either row.
                st.CountryID = 2
            ' Directory entries carry occupation, housing and street data only; no location IDs
            ' are set in this branch.
            Case CBLDoc.DocTypeEnum.dtDirPopulation
                st.Employed = OldRowPFL("Industry") & ""

                st.OccupationID = IIf(IsDBNull(OldRowPFL("OccupationID")), 0, OldRowPFL("OccupationID"))

                ' The O/R, F/H and B columns go into RentsHome, OwnsHome and Boards as text.
                st.RentsHome = OldRowPFL("O/R") & ""
                st.OwnsHome = OldRowPFL("F/H") & ""
                st.Boards = OldRowPFL("B") & ""

                st.StreetID = IIf(IsDBNull(OldRowPFL("StreetID")), 0, OldRowPFL("StreetID"))
                st.Section = OldRowPFL("Street#") & ""
                st.WardNo = OldRowPFL("Ward#") & ""
            ' Given the caller's filter, this branch handles tax records and voters lists.
            Case Else
                st.Day = OldRowPFL("Day") & ""

                ' The month name is converted to its number through GetMonthNumberByName.
                st.Month = GetMonthNumberByName(OldRowPFL("Month"))
                st.Year = OldRowPFL("Year") & ""


                st.CityID = IIf(IsDBNull(OldRowPFL("CityID")), 0, OldRowPFL("CityID"))
                st.TownlandID = IIf(IsDBNull(OldRowPFL("TownShipID")), 0, OldRowPFL("TownShipID"))
                st.CountyID = IIf(IsDBNull(OldRowPFL("CountyID")), 0, OldRowPFL("CountyID"))
                st.CountryID = IIf(IsDBNull(OldRowPFL("CountryID")), 0, OldRowPFL("CountryID"))
                st.StreetID = IIf(IsDBNull(OldRowPFL("StreetID")), 0, OldRowPFL("StreetID"))

                st.StateID = IIf(IsDBNull(OldRowPFL("StateID")), 0, OldRowPFL("StateID"))

                st.Section = OldRowPFL("Street#") & ""
                st.Sex = OldRowPFL("Sex") & ""
                st.Age = OldRowPFL("Age") & ""

                ' Place4ID feeds ParishID and Place5ID feeds RoleID.
                st.ParishID = IIf(IsDBNull(OldRowPFL("Place4ID")), 0, OldRowPFL("Place4ID"))
                st.RoleID = IIf(IsDBNull(OldRowPFL("Place5ID")), 0, OldRowPFL("Place5ID"))
        End Select

        Try
            en = cen.CensusUpdate(DocType, st)
        Catch ex As Exception
            ' The new exception keeps only the original message, prefixed with the PersonalFileID
            ' so the failing source row can be found.
            Dim oEx As Exception = New Exception("  [PFL:  PersonalFileID=" & OldRowPFL("PersonalFileID") & "]  " & ex.Message & "")
            Throw oEx
        End Try
        ' Failures never return False; they leave through the exception above.
        Return True

    End Function
#End Region

    '    **************************************************************************************************
    '    *********************************── Canadian Census (PFL) ****************************************
    '    **************************************************************************************************
#Region "Canadian Census"
    '-----------------------------------------------------------------------------------
    Private Function tblPeopleFileLinkCANCensus(ByVal st As stTablesArray, ByVal oOldCloozConnect As System.Data.OleDb.OleDbConnection, ByVal oNewCloozConnect As System.Data.OleDb.OleDbConnection) As String
        'осуществляет перевод таблицы  Document  
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        ' Follows the same load, join and walk pattern as the census-substitute converter, but
        ' filters by country instead of document type.
        Dim ds As DataSet
        Dim r As DataRow
        Dim rl As DataRelation
        Dim rr As DataRow

        Dim cmd As New System.Data.OleDb.OleDbCommand

        ds = New DataSet
        Dim cm As String = "select * from Document"
        Dim cn As String = "select * from PeopleFileLink"

        da.SelectCommand = New System.Data.OleDb.OleDbCommand(cm, oOldCloozConnect)
        da.Fill(ds, "Document")
        da.SelectCommand = New System.Data.OleDb.OleDbCommand(cn, oOldCloozConnect)
        da.Fill(ds, "PeopleFileLink")

        rl = New DataRelation("rlDocument", ds.Tables("Document").Columns("PersonalFileID"), ds.Tables("PeopleFileLink").Columns("PersonalFileID"), False)
        ds.Relations.Add(rl)

        FillCountriesList()

        ' Both the Canadian and the US census tables are emptied, although this loop converts only
        ' Canadian rows.
        ClearNewCloozTable(oNewCloozConnect, "tblPeopleFileLinkCANCensus")
        ClearNewCloozTable(oNewCloozConnect, "tblPeopleFileLinkUSCensus")

        Dim iCur As Integer
        For Each r In rl.ParentTable.Rows
            'в этой табл typeid едино, поэтому находим его любым дочерним 
            For Each rr In r.GetChildRows("rlDocument")
                ' The country is derived from the Document's Extra1 and must equal "Canada"
                ' exactly; it is checked once per child, with the same result for every child.
                If GetCountryByExtra1(r("Extra1")) = "Canada" Then
                    RaiseEvent BeginRowConvertion(r, iCur)

                    ' Counting matches the other converter: the writer gets the next ordinal, and
                    ' the count rises only when it returns True.
                    If AddNewRowTo_tblPeopleFileLinkCANCensus(r, rr, oNewCloozConnect, iCur + 1) = True Then
                        iCur += 1
                    End If

                    RaiseEvent EndRowConvertion(iCur)

                End If
            Next
        Next
        ' The count of converted Canadian rows is returned as text through the String return type.
        Return iCur
    End Function
#End Region

End Class
End Namespace

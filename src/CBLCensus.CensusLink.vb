' Links one document to a person, or for some schedules to a business, by inserting a single link
' row through a stored procedure chosen by document type. CensusLink resolves the document type
' from the document ID when none is given, then picks a table and insert procedure for that type.
' It numbers the new row one above the table's current maximum ID, loads the parameters onto the
' shared command held by gclsDAClooz, and runs the procedure through SPExecute. The field mintID
' is shared state: the first 1880/1885 agricultural and manufacturing schedule link records its ID
' there, and the second manufacturing schedule link reuses it, so those two calls must run in that
' order. CensusUpdate is a wrapper that places a record number in the same field before
' delegating.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class CBLCensus
#Region "Constants"

    'Table and Object Names

#End Region

#Region "Public Functions"

    ''' <summary>
    ''' Returns 0 when the type is unset and LinkFromID is not an integer, or when the insert raises
    ''' an OleDbException; otherwise it returns SPExecute's result narrowed to Integer. NewID is
    ''' ByRef so the caller learns the ID given to the new link row. Mode matters only to the
    ''' branches that can link a business, where "People" fills the person field and "Business"
    ''' fills the business field.
    ''' </summary>
    Public Function CensusLink(ByVal DocumentType As CBLDoc.DocTypeEnum, ByVal LinkFromID As String, ByVal LinkToID As String, Optional ByVal Mode As String = "People", Optional ByRef NewID As Integer = -1) As Integer
        '' Links a Document to a Person or to People
        Dim strSPName As String
        ' Each Select branch fills only its own structure; the structure just gathers values
        ' before they are copied into command parameters.
        Dim udtDetail As ALLCensusDetails
        Dim udtDocDetail As DocumentsDetails
        Dim udtULDetail As UKCensusDetails
        Dim udtFRDetail As FRCensusDetails
        Dim udtGRDetail As FORCensusDetails
        Dim udtIRDetail As FORCensusDetails
        Dim udtNRWDetail As FORCensusDetails
        Dim udtCANDetail As CANCensusDetails
        Dim udtCANDetail_A As CANCensusDetails_A
        Dim udtUSDetail_B As USCensusDetails
        Dim udtUSDetail_C As USCensusDetails
        Dim udtUSDetail_D As USCensusDetails
        Dim udtUSDetail_E As USCensusDetails
        Dim udtUSDetail_DDD As USCensusDetails
        Dim udtUSDetail_E1 As USCensusDetails_E
        Dim udtUSDetail_F As USCensusDetails_F
        Dim udtSubstDetail As CensusSubstDetails
        Dim objParam As OleDb.OleDbParameter
        Dim objCol As System.Collections.ArrayList
        ' Starting at 0 means a caught OleDbException, which never assigns this, makes the method
        ' return 0.
        Dim lngRet As Long = 0
        Dim intRet As Integer

        objCol = New System.Collections.ArrayList
        objParam = New OleDb.OleDbParameter

        'get DocType if necessary
        If DocumentType = CBLDoc.DocTypeEnum.dtNothing OrElse DocumentType = CBLDoc.DocTypeEnum.dtNothing Then
            ' A temporary CBLDoc is used only to look up the stored type of the document being
            ' linked.
            Dim objDoc As New CBLDoc
            Dim id As Integer
            ' The lookup needs a numeric document ID, so a non-numeric LinkFromID cannot be
            ' resolved.
            If Integer.TryParse(LinkFromID, id) Then
                DocumentType = objDoc.DocumentGetType(id, gclsDAClooz)
            Else
                ' Leaves NewID at whatever the caller passed (-1 if omitted), since no branch has
                ' run.
                Return 0
            End If
        End If

        'init stored procedure to run
        gclsDAClooz.mcomCommand.Parameters.Clear()
        ' Every branch follows the same steps: compute the next ID, report it through NewID, load
        ' four parameters, and name the insert procedure; several branches share a table but
        ' differ in the values they stamp.
        Select Case DocumentType
            Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember, CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
                'set new ID if necessary
                udtDetail.ID = MaxIDGet(PFL_ALL_CENSUS_TABLE_NAME, "ID") + 1
                ' NewID is set before the procedure runs, so it holds the computed ID even if the
                ' insert later fails and 0 is returned. For example, if the highest ID in the
                ' table is 57, the new row and NewID get 58.
                NewID = udtDetail.ID
                udtDetail.DocumentID = LinkFromID
                udtDetail.PersonID = LinkToID
                udtDetail.DocumentTypeID = DocumentType
                udtDetail.UpdateDate = GetDefDate()
                udtDetail.UpdatedBy = ""
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtDetail.ID)
                    .Add("@PersonID", udtDetail.PersonID)
                    .Add("@DocumentID", udtDetail.DocumentID)
                    .Add("@DocumentTypeID", DocumentType)
                End With

                strSPName = PFL_ALL_CENSUS_INSERT
            ' Non-census record types all go to the documents table, with the type carried in
            ' @DocumentTypeID to tell them apart.
            Case CBLDoc.DocTypeEnum.dtGenericDocument, CBLDoc.DocTypeEnum.dtBirthRecord, CBLDoc.DocTypeEnum.dtCorrespondence, CBLDoc.DocTypeEnum.dtDeathRecord, CBLDoc.DocTypeEnum.dtDeed, CBLDoc.DocTypeEnum.dtFuneralRecord, CBLDoc.DocTypeEnum.dtMarriageRecord, CBLDoc.DocTypeEnum.dtNaturalization, CBLDoc.DocTypeEnum.dtPassengerListEarly, CBLDoc.DocTypeEnum.dtPassengerListLater, CBLDoc.DocTypeEnum.dtSSDI, CBLDoc.DocTypeEnum.dtResearch
                'set new ID if necessary
                udtDocDetail.ID = MaxIDGet(PFL_DOCUMENTS_TABLE_NAME, "ID") + 1
                ' Documents rows are given no update date or user, unlike the census branches.
                NewID = udtDocDetail.ID
                udtDocDetail.DocumentID = LinkFromID
                udtDocDetail.PersonID = LinkToID
                udtDocDetail.DocumentTypeID = DocumentType
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtDocDetail.ID)
                    .Add("@PersonID", udtDocDetail.PersonID)
                    .Add("@DocumentID", udtDocDetail.DocumentID)
                    .Add("@DocumentTypeID", DocumentType)
                End With
                strSPName = PFL_DOCUMENTS_INSERT
            Case CBLDoc.DocTypeEnum.dtUK1841Census, CBLDoc.DocTypeEnum.dtUK1851Census, CBLDoc.DocTypeEnum.dtUK1861Census, CBLDoc.DocTypeEnum.dtUK1871Census, CBLDoc.DocTypeEnum.dtUK1881Census, CBLDoc.DocTypeEnum.dtUK1891Census, CBLDoc.DocTypeEnum.dtUK1901Census, CBLDoc.DocTypeEnum.dtUK1911Census
                'set new ID if necessary
                udtULDetail.ID = MaxIDGet(PFL_UK_CENSUS_TABLE_NAME, "ID") + 1
                NewID = udtULDetail.ID
                udtULDetail.DocumentID = LinkFromID
                udtULDetail.PersonID = LinkToID
                udtULDetail.DocumentTypeID = DocumentType
                udtULDetail.UpdateDate = GetDefDate()
                udtULDetail.UpdatedBy = ""
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtULDetail.ID)
                    .Add("@PersonID", udtULDetail.PersonID)
                    .Add("@DocumentID", udtULDetail.DocumentID)
                    .Add("@DocumentTypeID", DocumentType)
                End With

                strSPName = PFL_UK_CENSUS_INSERT
            Case CBLDoc.DocTypeEnum.dtFR1831Census, CBLDoc.DocTypeEnum.dtFR1836Census, CBLDoc.DocTypeEnum.dtFR1841Census, CBLDoc.DocTypeEnum.dtFR1846Census, CBLDoc.DocTypeEnum.dtFR1851Census, CBLDoc.DocTypeEnum.dtFR1856Census, CBLDoc.DocTypeEnum.dtFR1861Census, CBLDoc.DocTypeEnum.dtFR1866Census, CBLDoc.DocTypeEnum.dtFR1872Census, CBLDoc.DocTypeEnum.dtFR1876Census, CBLDoc.DocTypeEnum.dtFR1881Census, CBLDoc.DocTypeEnum.dtFR1886Census, CBLDoc.DocTypeEnum.dtFR1891Census, CBLDoc.DocTypeEnum.dtFR1896Census, CBLDoc.DocTypeEnum.dtFR1901Census
                'set new ID if necessary
                udtFRDetail.ID = MaxIDGet(PFL_FR_CENSUS_TABLE_NAME, "ID") + 1
                NewID = udtFRDetail.ID
                udtFRDetail.DocumentID = LinkFromID
                udtFRDetail.PersonID = LinkToID
                udtFRDetail.DocumentTypeID = DocumentType
                udtFRDetail.UpdateDate = GetDefDate()
                udtFRDetail.UpdatedBy = ""
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtFRDetail.ID)
                    .Add("@PersonID", udtFRDetail.PersonID)
                    .Add("@DocumentID", udtFRDetail.DocumentID)
                    .Add("@DocumentTypeID", DocumentType)
                End With

                strSPName = PFL_FR_CENSUS_INSERT
            Case CBLDoc.DocTypeEnum.dtGR1819Census
                'set new ID if necessary
                udtGRDetail.ID = MaxIDGet(PFL_FOR_CENSUS_TABLE_NAME, "ID") + 1
                ' The GR, IR and NRW branches all number from the same table, so their IDs come
                ' from one shared sequence.
                NewID = udtGRDetail.ID
                udtGRDetail.DocumentID = LinkFromID
                udtGRDetail.PersonID = LinkToID
                udtGRDetail.DocumentTypeID = DocumentType
                udtGRDetail.UpdateDate = GetDefDate()
                udtGRDetail.UpdatedBy = ""
                udtGRDetail.CountryType = 11
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtGRDetail.ID)
                    .Add("@PersonID", udtGRDetail.PersonID)
                    .Add("@DocumentID", udtGRDetail.DocumentID)
                    .Add("@DocumentTypeID", DocumentType)
                End With

                strSPName = PFL_FOR_CENSUS_INSERT
            Case CBLDoc.DocTypeEnum.dtIR1901Census, CBLDoc.DocTypeEnum.dtIR1911Census
                'set new ID if necessary
                udtIRDetail.ID = MaxIDGet(PFL_FOR_CENSUS_TABLE_NAME, "ID") + 1
                NewID = udtIRDetail.ID
                udtIRDetail.DocumentID = LinkFromID
                udtIRDetail.PersonID = LinkToID
                udtIRDetail.DocumentTypeID = DocumentType
                udtIRDetail.UpdateDate = GetDefDate()
                udtIRDetail.UpdatedBy = ""
                udtIRDetail.CountryType = 12
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtIRDetail.ID)
                    .Add("@PersonID", udtIRDetail.PersonID)
                    .Add("@DocumentID", udtIRDetail.DocumentID)
                    .Add("@DocumentTypeID", DocumentType)
                End With

                strSPName = PFL_FOR_CENSUS_INSERT
            Case CBLDoc.DocTypeEnum.dtNRW1801Census, CBLDoc.DocTypeEnum.dtNRW1865Census, CBLDoc.DocTypeEnum.dtNRW1875Census, CBLDoc.DocTypeEnum.dtNRW1900Census
                'set new ID if necessary
                udtNRWDetail.ID = MaxIDGet(PFL_FOR_CENSUS_TABLE_NAME, "ID") + 1
                NewID = udtNRWDetail.ID
                udtNRWDetail.DocumentID = LinkFromID
                udtNRWDetail.PersonID = LinkToID
                ' Like the Canadian and substitute branches, this one stamps today's date and the
                ' current user name instead of GetDefDate() and an empty string.
                udtNRWDetail.UpdateDate = Now.Date
                udtNRWDetail.UpdatedBy = gstrUserName

                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtNRWDetail.ID)
                    .Add("@PersonID", udtNRWDetail.PersonID)
                    .Add("@DocumentID", udtNRWDetail.DocumentID)
                    .Add("@DocumentTypeID", DocumentType)
                End With

                strSPName = PFL_FOR_CENSUS_INSERT
            Case CBLDoc.DocTypeEnum.dtCAN1836Census, CBLDoc.DocTypeEnum.dtCAN1851Census, CBLDoc.DocTypeEnum.dtCAN1861Census, CBLDoc.DocTypeEnum.dtCAN1871Census, CBLDoc.DocTypeEnum.dtCAN1881Census, CBLDoc.DocTypeEnum.dtCAN1891Census, CBLDoc.DocTypeEnum.dtCAN1901Census, CBLDoc.DocTypeEnum.dtCAN1921CensusNL, CBLDoc.DocTypeEnum.dtCAN1935CensusNL, CBLDoc.DocTypeEnum.dtCAN1945CensusNL, CBLDoc.DocTypeEnum.dtCAN1871MortCensus, CBLDoc.DocTypeEnum.dtCAN1906Census, CBLDoc.DocTypeEnum.dtCAN1911Census, CBLDoc.DocTypeEnum.dtCAN1916Census, CBLDoc.DocTypeEnum.dtCAN1921Census
                'set new ID if necessary
                udtCANDetail.ID = MaxIDGet(PFL_CAN_CENSUS_TABLE_NAME, "ID") + 1
                ' Numbers from the main Canadian census table; the agricultural, building,
                ' industrial and manufacturing schedules below use a separate table with its own
                ' ID sequence.
                NewID = udtCANDetail.ID
                udtCANDetail.DocumentID = LinkFromID
                udtCANDetail.PersonID = LinkToID
                udtCANDetail.UpdateDate = Now.Date
                udtCANDetail.UpdatedBy = gstrUserName
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtCANDetail.ID)
                    .Add("@PersonID", udtCANDetail.PersonID)
                    .Add("@DocumentID", udtCANDetail.DocumentID)
                    .Add("@DocumentTypeID", DocumentType)
                End With

                strSPName = PFL_CAN_CENSUS_INSERT
            Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus, CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, CBLDoc.DocTypeEnum.dtCAN1861AgCensus, CBLDoc.DocTypeEnum.dtCAN1871ManCensus
                'set new ID if necessary
                udtCANDetail_A.ID = MaxIDGet(PFL_CAN_CENSUS_TABLE_NAME_A, "ID") + 1
                NewID = udtCANDetail_A.ID
                udtCANDetail_A.DocumentID = LinkFromID
                ' The unused field gets -1, so each row points at either a person or a business;
                ' any Mode other than these two strings leaves both fields unassigned.
                If Mode = "People" Then
                    udtCANDetail_A.PersonID = LinkToID
                    udtCANDetail_A.BusinessID = -1
                ElseIf Mode = "Business" Then
                    udtCANDetail_A.BusinessID = LinkToID
                    udtCANDetail_A.PersonID = -1
                End If
                udtCANDetail_A.UpdateDate = Now.Date
                udtCANDetail_A.UpdatedBy = gstrUserName
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtCANDetail_A.ID)
                    .Add("@PersonID", udtCANDetail_A.PersonID)
                    .Add("@DocumentID", udtCANDetail_A.DocumentID)
                    ' This procedure takes @BusinessID in the fourth slot where other branches
                    ' pass @DocumentTypeID, so the type itself is not sent.
                    .Add("@BusinessID", udtCANDetail_A.BusinessID)
                End With

                strSPName = PFL_CAN_CENSUS_INSERT_A
            Case CBLDoc.DocTypeEnum.dtUS1790Census, CBLDoc.DocTypeEnum.dtUS1800Census, CBLDoc.DocTypeEnum.dtUS1820Census, CBLDoc.DocTypeEnum.dtUS1850Census, CBLDoc.DocTypeEnum.dtUS1860Census, CBLDoc.DocTypeEnum.dtUS1810Census
                'set new ID if necessary
                udtUSDetail_B.ID = MaxIDGet(PFL_US_CENSUS_TABLE_NAME, "ID") + 1
                ' US census years are spread over several tables (this one, _A, _B, _C, _D and
                ' _E), each with its own ID sequence, so the same ID can appear in more than one
                ' table.
                NewID = udtUSDetail_B.ID
                udtUSDetail_B.DocumentID = LinkFromID
                udtUSDetail_B.PersonID = LinkToID
                udtUSDetail_B.DocumentTypeID = DocumentType
                udtUSDetail_B.UpdateDate = GetDefDate()
                udtUSDetail_B.UpdatedBy = ""
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtUSDetail_B.ID)
                    .Add("@PersonID", udtUSDetail_B.PersonID)
                    .Add("@DocumentID", udtUSDetail_B.DocumentID)
                    .Add("@DocumentTypeID", DocumentType)
                End With

                strSPName = PFL_US_CENSUS_INSERT
            Case CBLDoc.DocTypeEnum.dtUS1830Census, CBLDoc.DocTypeEnum.dtUS1840Census
                'set new ID if necessary
                udtUSDetail_C.ID = MaxIDGet(PFL_US_CENSUS_TABLE_NAME_A, "ID") + 1
                ' 1830 and 1840 are routed to the _A table rather than the table used for 1790 to
                ' 1860.
                NewID = udtUSDetail_C.ID
                udtUSDetail_C.DocumentID = LinkFromID
                udtUSDetail_C.PersonID = LinkToID
                udtUSDetail_C.DocumentTypeID = DocumentType
                udtUSDetail_C.UpdateDate = GetDefDate()
                udtUSDetail_C.UpdatedBy = ""
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtUSDetail_C.ID)
                    .Add("@PersonID", udtUSDetail_C.PersonID)
                    .Add("@DocumentID", udtUSDetail_C.DocumentID)
                    .Add("@DocumentTypeID", DocumentType)
                End With

                strSPName = PFL_US_CENSUS_INSERT_A
            Case CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1850MortCensus, CBLDoc.DocTypeEnum.dtUS1860AgCensus, CBLDoc.DocTypeEnum.dtUS1870AgCensus, CBLDoc.DocTypeEnum.dtUS1870Census, CBLDoc.DocTypeEnum.dtUS1870ManCensus, CBLDoc.DocTypeEnum.dtUS1870MortCensus, CBLDoc.DocTypeEnum.dtUS1850AgCensus, CBLDoc.DocTypeEnum.dtUS1860ManCensus, CBLDoc.DocTypeEnum.dtUS1860MortCensus
                'set new ID if necessary
                udtUSDetail_D.ID = MaxIDGet(PFL_US_CENSUS_TABLE_NAME_B, "ID") + 1
                NewID = udtUSDetail_D.ID
                udtUSDetail_D.DocumentID = LinkFromID
                ' Same person-or-business choice as the Canadian schedules, but the business field
                ' here is BusinessLinkedID.
                If Mode = "People" Then
                    udtUSDetail_D.PersonID = LinkToID
                    udtUSDetail_D.BusinessLinkedID = -1
                ElseIf Mode = "Business" Then
                    udtUSDetail_D.PersonID = -1
                    udtUSDetail_D.BusinessLinkedID = LinkToID
                End If
                udtUSDetail_D.DocumentTypeID = DocumentType
                udtUSDetail_D.UpdateDate = GetDefDate()
                udtUSDetail_D.UpdatedBy = ""
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtUSDetail_D.ID)
                    .Add("@PersonID", udtUSDetail_D.PersonID)
                    .Add("@DocumentID", udtUSDetail_D.DocumentID)
                    ' @BusinessLinkedID replaces @DocumentTypeID, so the procedure receives -1 in
                    ' one of the two ID slots.
                    .Add("@BusinessLinkedID", udtUSDetail_D.BusinessLinkedID)
                End With

                strSPName = PFL_US_CENSUS_INSERT_B
            Case CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1880MortCensus, CBLDoc.DocTypeEnum.dtUS1890Census, CBLDoc.DocTypeEnum.dtUS1900Census, CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, CBLDoc.DocTypeEnum.dtUS1930Census, CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1885MortCensus, CBLDoc.DocTypeEnum.dtUS1940Census
                'set new ID if necessary
                udtUSDetail_E.ID = MaxIDGet(PFL_US_CENSUS_TABLE_NAME_C, "ID") + 1
                NewID = udtUSDetail_E.ID
                udtUSDetail_E.DocumentID = LinkFromID
                udtUSDetail_E.PersonID = LinkToID
                udtUSDetail_E.DocumentTypeID = DocumentType
                udtUSDetail_E.UpdateDate = GetDefDate()
                udtUSDetail_E.UpdatedBy = ""
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtUSDetail_E.ID)
                    .Add("@PersonID", udtUSDetail_E.PersonID)
                    .Add("@DocumentID", udtUSDetail_E.DocumentID)
                    .Add("@DocumentTypeID", DocumentType)
                End With

                strSPName = PFL_US_CENSUS_INSERT_C
            ' The 1880 DDD schedule has a table of its own, _D.
            Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                'set new ID if necessary
                udtUSDetail_DDD.ID = MaxIDGet(PFL_US_CENSUS_TABLE_NAME_D, "ID") + 1
                NewID = udtUSDetail_DDD.ID
                udtUSDetail_DDD.DocumentID = LinkFromID
                udtUSDetail_DDD.PersonID = LinkToID
                udtUSDetail_DDD.DocumentTypeID = DocumentType
                udtUSDetail_DDD.UpdateDate = GetDefDate()
                udtUSDetail_DDD.UpdatedBy = ""
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtUSDetail_DDD.ID)
                    .Add("@PersonID", udtUSDetail_DDD.PersonID)
                    .Add("@DocumentID", udtUSDetail_DDD.DocumentID)
                    .Add("@DocumentTypeID", DocumentType)
                End With

                strSPName = PFL_US_CENSUS_INSERT_D
            Case CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, CBLDoc.DocTypeEnum.dtUS1885AgCensus
                'set new ID if necessary
                udtUSDetail_E1.ID = MaxIDGet(PFL_US_CENSUS_TABLE_NAME_E, "ID") + 1
                NewID = udtUSDetail_E1.ID
                ' Kept in mintID so a later link for the second manufacturing schedule can reuse
                ' this same ID.
                mintID = udtUSDetail_E1.ID
                udtUSDetail_E1.DocumentID = LinkFromID
                If Mode = "People" Then
                    udtUSDetail_E1.PersonID = LinkToID
                    udtUSDetail_E1.BusinessLinkedID = -1
                ElseIf Mode = "Business" Then
                    udtUSDetail_E1.PersonID = -1
                    udtUSDetail_E1.BusinessLinkedID = LinkToID
                End If
                udtUSDetail_E1.UpdateDate = GetDefDate()
                udtUSDetail_E1.UpdatedBy = ""
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtUSDetail_E1.ID)
                    .Add("@PersonID", udtUSDetail_E1.PersonID)
                    .Add("@DocumentID", udtUSDetail_E1.DocumentID)
                    .Add("@BusinessLinkedID", udtUSDetail_E1.BusinessLinkedID)
                End With

                strSPName = PFL_US_CENSUS_INSERT_E
            Case CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                'set new ID if necessary
                udtUSDetail_F.ID = mintID
                ' No maximum lookup here; the ID is whatever mintID holds, normally the ID just
                ' given to the first schedule. If the last first-schedule link got 120, this row
                ' also gets 120, which keeps the two schedules paired. If CensusUpdate ran in
                ' between, its record number is used instead.
                NewID = udtUSDetail_F.ID
                udtUSDetail_F.DocumentID = LinkFromID
                If Mode = "People" Then
                    udtUSDetail_F.PersonID = LinkToID
                    udtUSDetail_F.BusinessLinkedID = -1
                ElseIf Mode = "Business" Then
                    udtUSDetail_F.PersonID = -1
                    udtUSDetail_F.BusinessLinkedID = LinkToID
                End If
                udtUSDetail_F.UpdateDate = GetDefDate()
                udtUSDetail_F.UpdatedBy = ""
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtUSDetail_F.ID)
                    .Add("@PersonID", udtUSDetail_F.PersonID)
                    .Add("@DocumentID", udtUSDetail_F.DocumentID)
                    .Add("@BusinessLinkedID", udtUSDetail_F.BusinessLinkedID)
                End With

                strSPName = PFL_US_CENSUS_INSERT_F
            ' Directories, valuations, tax, tithe and voter lists share one substitute table and
            ' are told apart by @DocumentTypeID.
            Case CBLDoc.DocTypeEnum.dtDirectory, CBLDoc.DocTypeEnum.dtIrishValuation, CBLDoc.DocTypeEnum.dtTaxRecord, CBLDoc.DocTypeEnum.dtIrishTithe, CBLDoc.DocTypeEnum.dtVotersList, CBLDoc.DocTypeEnum.dtDirReligious, CBLDoc.DocTypeEnum.dtDirSchool, CBLDoc.DocTypeEnum.dtDirPopulation, CBLDoc.DocTypeEnum.dtDirFarm, CBLDoc.DocTypeEnum.dtDirBusPopulation, CBLDoc.DocTypeEnum.dtDirBusFarm
                'set new ID if necessary
                udtSubstDetail.ID = MaxIDGet(PFL_CENSUS_SUBST_TABLE_NAME, "ID") + 1
                NewID = udtSubstDetail.ID
                udtSubstDetail.DocumentID = LinkFromID
                udtSubstDetail.PersonID = LinkToID
                udtSubstDetail.UpdateDate = Now.Date
                ' Stamps the current user and today's date, matching the Canadian branches.
                udtSubstDetail.UpdatedBy = gstrUserName
                'set up params
                With gclsDAClooz.mcomCommand.Parameters
                    .Clear()
                    .Add("@ID", udtSubstDetail.ID)
                    .Add("@PersonID", udtSubstDetail.PersonID)
                    .Add("@DocumentID", udtSubstDetail.DocumentID)
                    .Add("@DocumentTypeID", DocumentType)
                End With

                strSPName = PFL_CENSUS_SUBST_INSERT
        End Select

        ' Only OleDbException is caught, and nothing is done with it; any other exception from
        ' SPExecute propagates to the caller.
        Try
            ' Runs the procedure named by the chosen branch as a non-query, using the parameters
            ' already loaded on the shared command; objCol is passed as an empty list.
            lngRet = gclsDAClooz.SPExecute(strSPName, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, objCol)
        Catch oleEx As OleDb.OleDbException

        End Try
        ' CInt raises an OverflowException if SPExecute returned a value outside the Integer
        ' range.
        intRet = CInt(lngRet)
        Return intRet
    End Function

#End Region

#Region "Obsolete Functions"
    ''' <summary>
    ''' Takes an explicit record number and passes it on through mintID rather than as an argument
    ''' to the two-argument overload.
    ''' </summary>
    Public Function CensusUpdate(ByVal DocumentType As CBLDoc.DocTypeEnum, ByVal CensusDetail As Object, ByVal rec As Integer) As Integer
        ' This assignment overwrites the ID that the second manufacturing schedule branch of
        ' CensusLink reuses, so a link made after this call picks up rec.
        mintID = rec
        ' Assigning to the function name sets this wrapper's return value to the overload's
        ' result.
        CensusUpdate = CensusUpdate(DocumentType, CensusDetail)
    End Function
#End Region

End Class

' Copies business-to-document link rows from the source tblBusinessFileLink table into the
' backend, as one part of the partial cCloozDataAccess class. MergeBFL reads each source row
' through an OleDb reader on conMain and maps its business and document IDs through transBusiness
' and transDocuments. It then records the link and writes a detail record whose shape depends on
' the document type. The trans* tables and the docs, link and building objects are shared class
' state, so they must be ready before this runs. Progress goes out through the PeopleStart,
' PeopleRowConverted and PeopleEnd events, and row failures are logged rather than stopping the
' merge.
#Region "Imports"

Imports System.Data.OleDb
Imports Devart.Data.SQLite

#End Region

Partial Public Class cCloozDataAccess
    Implements IExtDataAccess

#Region "Variables"

#End Region

#Region " *** Business, Financial and Land Records ***"

    ''' <summary>
    ''' Merges the business related records into Clooz.
    ''' </summary>
    ''' <remarks>Expects the target data file to alread exist.</remarks>
    Private Sub MergeBFL()
        Dim I As Integer, objCnt As Object
        Dim idOld As Integer, idNew As Integer
        ' tmp counts rows that reach the end of the type dispatch, including rows with
        ' unrecognised types, and it drives PeopleRowConverted. Rows skipped for a missing
        ' business or document do not advance it.
        Dim tmp As Integer
        Dim drLinks As OleDbDataReader
        Dim cmdImport As OleDbCommand
        Dim cloozBiz, newBiz As Integer
        Dim cloozDocID, newDocID As Integer
        Dim cloozDocType As Integer
        Dim newDoc As CBLDoc.Document
        Dim strOldID As String
        Dim backBiz As CBLDoc.BusinessDocumentDetail
        Dim backBuild As CBLBuilding.BusinessLinkDetails
        Dim dateTmp As DateTime

        ' Both detail objects are created once and reused for every row, so a property that a
        ' branch does not assign keeps the previous row's value.
        backBiz = New CBLDoc.BusinessDocumentDetail
        backBuild = New CBLBuilding.BusinessLinkDetails
        cmdImport = conMain.CreateCommand
        objCnt = GetTableCount("tblBusinessFileLink")
        I = 0
        idOld = 0   'The ID of the business link record (from physical copy of db)
        idNew = 0   'The ID of the same record in the backend table

        RaiseEvent PeopleStart("Copying business related links...", CType(objCnt, Integer))

        ' The reader stays open for the whole loop and is closed only after the last row is read.
        cmdImport.CommandText = "SELECT * FROM tblBusinessFileLink"
        drLinks = cmdImport.ExecuteReader()

        Do While drLinks.Read
            Try
                idOld = CType(drLinks("ID"), Integer)
                ' The new ID is one past the highest ID currently in the backend table and is read
                ' again on each row; for example, a maximum of 41 gives 42. It becomes the detail
                ' record's ID and appears in error logs.
                idNew = CBLCommon.MaxIDGet("tblBusinessFileLink", "ID") + 1

                cloozBiz = CType(drLinks("BusinessID"), Integer)
                cloozDocID = CType(drLinks("DocumentID"), Integer)
                ' A null DocumentTypeID becomes 0, which routes the row through the type lookup
                ' below.
                cloozDocType = CType(IIf(IsDBNull(drLinks("DocumentTypeID")), 0, drLinks("DocumentTypeID")), Integer)

                ' A business with no translation throws here. The row is logged as a warning, and
                ' Continue Do skips the link, the detail record and the progress event.
                Try
                    newBiz = transBusiness(cloozBiz)
                Catch ex As Exception
                    WriteToLog(String.Format("Missing Business for link ID: {0} [Business ID: {1}]", _
                                             idOld, cloozBiz), "", MCommon.eTypeLogMessage.Warning)
                    Continue Do
                End Try

                ' A document with no translation is skipped in the same way as a missing business.
                Try
                    newDocID = transDocuments(cloozDocID)
                Catch e As Exception
                    WriteToLog(String.Format("Missing Document for link ID: {0} [Document ID: {1}]",
                                                idOld, cloozDocID), "", MCommon.eTypeLogMessage.Warning)
                    Continue Do
                End Try

                'If no document type for whatever reason, copy it from the source documen
                If cloozDocType < 1 Then
                    ' The translated document is loaded so that its own DocumentTypeID replaces
                    ' the missing one before the link and the dispatch use it.
                    newDoc = docs.DocumentGet(cloozDocType, newDocID)
                    cloozDocType = newDoc.DocumentTypeID
                End If

                'At this point, we know Business, Doc and DocType
                link.Link(CBLLink.LinkTypeEnum.ltBusinessToDocument, newBiz, newDocID, cloozDocType)

                'Each document type can have a business detail record entered
                Select Case cloozDocType
                    ' Types 15, 8, 11, 124 and 125 fill a business detail record and type 1 fills
                    ' a building/land record. Any other type keeps the link already made but
                    ' writes no detail record and logs a warning.
                    Case 15, 8, 11, 124, 125   'Business documents
                        ' The business record takes the new ID as a string, while the building
                        ' record below takes it as an integer.
                        backBiz.ID = idNew.ToString
                        ' Concatenating with "" turns a DBNull into an empty string and any other
                        ' value into its text, so these string fields never receive DBNull.
                        backBiz.AKA = "" & drLinks("AKA")
                        backBiz.Industry = "" & drLinks("Industry")
                        backBiz.Range = "" & drLinks("Range")
                        backBiz.Section = "" & drLinks("Section")
                        backBiz.TownshipNo = "" & drLinks("TownshipNo")
                        backBiz.Size = "" & drLinks("Size")
                        ' The "0" prefix makes a null into "0" and a RoleID of 7 into "07", which
                        ' becomes 7 when converted to a number. SetID with the matching trans
                        ' table supplies the value stored, and the last argument labels which
                        ' table it is.
                        backBiz.RoleID = SetID(transRole, 0 & drLinks("RoleID"), "Role")
                        backBiz.PlaceID = SetID(transPlace, 0 & drLinks("PlaceID"), "Place")
                        backBiz.StateID = SetID(transState, 0 & drLinks("StateID"), "State")
                        backBiz.ParishID = SetID(transParish, 0 & drLinks("ParishID"), "Parish")
                        backBiz.CityID = SetID(transCities, 0 & drLinks("CityID"), "City")
                        backBiz.TwspID = SetID(transTownship, 0 & drLinks("TownShipID"), "Township")
                        backBiz.CountyID = SetID(transCounty, 0 & drLinks("CountyID"), "County")
                        backBiz.CountryID = SetID(transCountry, 0 & drLinks("CountryID"), "Country")
                        backBiz.Street = "" & drLinks("Street#")
                        ' A null or unmapped StreetID is resolved through SetID, as in the
                        ' building branch.
                        backBiz.StreetID = SetID(transStreet, 0 & drLinks("StreetID"), "Street")
                        backBiz.Year = "" & drLinks("Year")
                        ' MonthID is not translated, so a null ends up as 0 and any other value is
                        ' copied as is.
                        backBiz.MonthID = 0 & drLinks("MonthID")
                        backBiz.Day = "" & drLinks("Day")
                        backBiz.Cost = "" & drLinks("Cost")
                        ' Appending Nothing adds an empty string, so these lines behave like the
                        ' plain concatenations around them.
                        backBiz.Remarks = "" & drLinks("Remarks") & Nothing
                        backBiz.Page = "" & drLinks("Page") & Nothing
                        backBiz.Description = "" & drLinks("Description") & Nothing
                        backBiz.LotNo = "" & drLinks("LotNo")
                        backBiz.BlockNo = "" & drLinks("BlockNo")
                        backBiz.LotSize = "" & drLinks("LotSize")
                        backBiz.RangeNo = "" & drLinks("RangeNo")
                        backBiz.SectionNo = "" & drLinks("SectionNo")
                        backBiz.PropRealCash = "" & drLinks("PropRealCash")
                        backBiz.PropPersCash = "" & drLinks("PropPersCash")
                        backBiz.PropReal = "" & drLinks("PropReal")
                        backBiz.PropPers = "" & drLinks("PropPers")
                        backBiz.TaxGen = "" & drLinks("TaxGen")
                        backBiz.TaxHigh = "" & drLinks("TaxHigh")
                        backBiz.TaxElec = "" & drLinks("TaxElec")
                        backBiz.TaxOther1 = "" & drLinks("TaxOther1")
                        backBiz.TaxOther2 = "" & drLinks("TaxOther2")
                        backBiz.TaxOther3 = "" & drLinks("TaxOther3")
                        backBiz.TaxTotal = "" & drLinks("TaxTotal")
                        ' A null UpdateDate falls back to MCommon.GetDefDate(). IIf evaluates both
                        ' arguments, so GetDefDate runs on every row.
                        backBiz.UpdateDate = IIf(IsDBNull(drLinks("UpdateDate")), MCommon.GetDefDate(), drLinks("UpdateDate"))
                        backBiz.UpdatedBy = "" & drLinks("UpdatedBy")
                        ' As with StreetID, a null or unmapped SurnameID or GivenID is resolved
                        ' through SetID.
                        backBiz.SurnameID = SetID(transSurname, 0 & drLinks("SurnameID"), "Surname")
                        backBiz.GivenID = SetID(transGiven, 0 & drLinks("GivenID"), "Given")
                        backBiz.LineNo = "" & drLinks("LineNo")
                        backBiz.AptSuite = "" & drLinks("AptSuite")
                        backBiz.O_R = "" & drLinks("O_R")
                        backBiz.DatePurchased = "" & drLinks("DatePurchased")
                        backBiz.PurchasedInstr = "" & drLinks("PurchasedInstr")
                        backBiz.PurchasePrice = "" & drLinks("PurchasePrice")
                        backBiz.PurchasedFrom = "" & drLinks("PurchasedFrom")
                        backBiz.DateSold = "" & drLinks("DateSold")
                        backBiz.SalePrice = "" & drLinks("SalePrice")
                        backBiz.SoldTo = "" & drLinks("SoldTo")
                        backBiz.Improvments = "" & drLinks("Improvments")
                        ' Rows without an UpdatedBy are stamped with the current user and today's
                        ' date with the time dropped, overriding any UpdateDate copied above.
                        If String.IsNullOrEmpty(backBiz.UpdatedBy) Then
                            backBiz.UpdatedBy = gstrUserName
                            dateTmp = Now
                            backBiz.UpdateDate = dateTmp.Date
                        End If

                        ' The detail record is saved under the resolved document type, which may
                        ' have come from the document itself.
                        docs.DocumentBusinessUpdate(cloozDocType, backBiz)
                    Case 1   'Building/Land documents
                        ' Unlike the business record, the building record carries the new
                        ' business, document and type IDs itself.
                        backBuild.ID = idNew
                        backBuild.BusinessID = newBiz
                        backBuild.DocumentID = newDocID
                        backBuild.DocumentTypeID = cloozDocType
                        ' Here IIf replaces a null with the integer 0 before SetID, instead of
                        ' using the "0" text prefix of the business branch.
                        backBuild.SurnameID = SetID(transSurname, _
                                                    IIf(IsDBNull(drLinks("SurnameID")), 0, drLinks("SurnameID")), "Surname")
                        backBuild.GivenID = SetID(transGiven, _
                                                  IIf(IsDBNull(drLinks("GivenID")), 0, drLinks("GivenID")), "Given")
                        ' MonthID is copied without translation, with null becoming 0.
                        backBuild.MonthID = IIf(IsDBNull(drLinks("MonthID")), 0, drLinks("MonthID"))
                        backBuild.CityID = SetID(transCities, _
                                                 IIf(IsDBNull(drLinks("CityID")), 0, drLinks("CityID")), "City")
                        backBuild.TownshipID = SetID(transTownship, _
                                                     IIf(IsDBNull(drLinks("TownshipID")), 0, drLinks("TownshipID")), "Township")
                        backBuild.CountyID = SetID(transCounty, _
                                                   IIf(IsDBNull(drLinks("CountyID")), 0, drLinks("CountyID")), "County")
                        backBuild.CountryID = SetID(transCountry, _
                                                    IIf(IsDBNull(drLinks("CountryID")), 0, drLinks("CountryID")), "Country")
                        backBuild.StreetID = SetID(transStreet, _
                                                   IIf(IsDBNull(drLinks("StreetID")), 0, drLinks("StreetID")), "Street")
                        backBuild.StateID = SetID(transState, _
                                                  IIf(IsDBNull(drLinks("StateID")), 0, drLinks("StateID")), "State")
                        ' Each text field maps a null to an empty string and otherwise copies the
                        ' source value.
                        backBuild.Page = IIf(IsDBNull(drLinks("Page")), "", drLinks("Page"))
                        backBuild.Day = IIf(IsDBNull(drLinks("Day")), "", drLinks("Day"))
                        backBuild.Year = IIf(IsDBNull(drLinks("Year")), "", drLinks("Year"))
                        backBuild.AptSuite = IIf(IsDBNull(drLinks("AptSuite")), "", drLinks("AptSuite"))
                        backBuild.O_R = IIf(IsDBNull(drLinks("O_R")), "", drLinks("O_R"))
                        backBuild.DatePurchased = IIf(IsDBNull(drLinks("DatePurchased")), "", drLinks("DatePurchased"))
                        backBuild.PurchasedInstr = IIf(IsDBNull(drLinks("PurchasedInstr")), "", drLinks("PurchasedInstr"))
                        backBuild.PurchasePrice = IIf(IsDBNull(drLinks("PurchasePrice")), "", drLinks("PurchasePrice"))
                        backBuild.PurchasedFrom = IIf(IsDBNull(drLinks("PurchasedFrom")), "", drLinks("PurchasedFrom"))
                        backBuild.DateSold = IIf(IsDBNull(drLinks("DateSold")), "", drLinks("DateSold"))
                        backBuild.SalePrice = IIf(IsDBNull(drLinks("SalePrice")), "", drLinks("SalePrice"))
                        backBuild.SoldTo = IIf(IsDBNull(drLinks("SoldTo")), "", drLinks("SoldTo"))
                        backBuild.Improvments = IIf(IsDBNull(drLinks("Improvments")), "", drLinks("Improvments"))
                        backBuild.Remarks = IIf(IsDBNull(drLinks("Remarks")), "", drLinks("Remarks"))
                        backBuild.UpdateDate = IIf(IsDBNull(drLinks("UpdateDate")), MCommon.GetDefDate(), drLinks("UpdateDate"))
                        backBuild.UpdatedBy = IIf(IsDBNull(drLinks("UpdatedBy")), "", drLinks("UpdatedBy"))
                        ' The source AKA column becomes the building record's Name.
                        backBuild.Name = IIf(IsDBNull(drLinks("AKA")), "", drLinks("AKA"))
                        If String.IsNullOrEmpty(backBuild.UpdatedBy) Then
                            backBuild.UpdatedBy = gstrUserName
                            dateTmp = Now
                            backBuild.UpdateDate = dateTmp.Date
                        End If

                        ' The building detail is saved under the same document type used for the
                        ' link.
                        building.BLDetailUpdate(cloozDocType, backBuild)

                        ' Only this branch advances I.
                        I += 1
                    Case Else
                        ' A row with an unrecognised type is logged with its old ID and type, and
                        ' it still counts toward progress.
                        strOldID = idOld.ToString
                        WriteToLog(String.Format("Some business link records had document types that were not recognized " + "ID: {0}; Type: {1}.", strOldID, cloozDocType), _
                                    "DocumentType issue", MCommon.eTypeLogMessage.Warning)
                End Select

                ' The progress event receives the running count of rows that reached this point.
                tmp += 1
                RaiseEvent PeopleRowConverted(tmp)
            Catch ex As Exception
                ' Any other failure in the row is logged as an error with the old ID and the
                ' attempted new ID, and the loop moves to the next row. DoEvents lets the
                ' interface process pending messages.
                strOldID = idOld.ToString
                WriteToLog(String.Format("Error processing business-document link record: {0}; " + _
                                         "new ID attempted:'{1}'.", strOldID, idNew.ToString),
                            ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        Loop
        ' The reader is closed once Read returns False.
        drLinks.Close()

        'Conclusion
        WriteToLog(String.Format("Business-Document links transfer completed. Records added: {0}", I), "", _
                    MCommon.eTypeLogMessage.Information)
        ' PeopleEnd receives the original source row count rather than the number of rows actually
        ' processed.
        RaiseEvent PeopleEnd(objCnt)
        ' DoEvents lets the interface show the final progress state before the method returns.
        Application.DoEvents()

    End Sub

#End Region

End Class

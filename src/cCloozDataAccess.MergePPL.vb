' Copies person-to-photo/map link rows from tblPeoplePhotoLink into the merged data, rewriting
' each foreign key through translation maps (transPeople, transPhotoFiles and the place/name maps)
' that earlier merge steps are expected to have filled. Each source row gets a fresh link ID, its
' detail fields are gathered into an ImageDetail, and the link is written through the image object
' only when the document type resolves to photo or map. Rows are handled one at a time; a missing
' mapping or any other error is logged and the loop moves on, and a final log line reports how
' many links were added.
#Region "Imports"
Imports Janus.Windows.GridEX
Imports System
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Clooz.CBLCommon
Imports System.Collections.Generic
Imports Devart.Data.SQLite


#End Region

Partial Public Class cCloozDataAccess
	Implements IExtDataAccess

#Region " Class Level Variables "

#End Region

#Region "Merge Tables"



#Region "Merge People/Photos"

	''' <summary>
	''' Works entirely by side effects on the target data and the log; conMain must be open, since
	''' the command is built from it.
	''' </summary>
	Private Sub MergePPL()

		Dim cmd As OleDbCommand = conMain.CreateCommand
		Dim intMapPhotoTypeID As Integer
		Dim intLinkIDOri As Integer
		Dim intLinkIDNew As Integer
		Dim intPersonIDOri As Integer
		Dim intPhotoFileIDOri As Integer
		Dim intPersonIDNew As Integer
		Dim intPhotoFileIDNew As Integer
		Dim strTypeID As String
		Dim rdr As OleDbDataReader
		Dim intCount As Integer = 0
		Dim oImageDetail As CBLImage.ImageDetail

		cmd.CommandText = "SELECT * FROM tblPeoplePhotoLink"

		rdr = cmd.ExecuteReader

		' Each row has its own Try so that one bad record is logged and skipped instead of ending
		' the whole merge.
		Do While rdr.Read
			Try
				intLinkIDOri = CInt(rdr("ID"))
				' A NULL key becomes 0 and is then looked up like any other original ID.
				intPersonIDOri = CInt(IIf(IsDBNull(rdr("PersonID")), 0, rdr("PersonID")))
				intPhotoFileIDOri = CInt(IIf(IsDBNull(rdr("PhotoFileID")), 0, rdr("PhotoFileID")))
				intMapPhotoTypeID = CInt(IIf(IsDBNull(rdr("DocumentTypeID")), 0, rdr("DocumentTypeID")))

				' The new ID is one past the current maximum, e.g. a highest ID of 41 gives 42; it
				' is computed before the lookups, so the error log can report it even for a row
				' that fails later.
				intLinkIDNew = CBLCommon.MaxIDGet("tblPeoplePhotoLink", "ID") + 1

				Try
					' If the lookup throws, the person has no translated ID; the row is skipped
					' with a warning and is not counted.
					intPersonIDNew = CInt(transPeople(intPersonIDOri))
				Catch exPerson As Exception
					WriteToLog(String.Format("Missing person for link ID: {0} [Person ID: {1}]", intLinkIDOri, intPersonIDOri), "", eTypeLogMessage.Warning)
					Continue Do
				End Try
				Try
					intPhotoFileIDNew = CInt(transPhotoFiles(intPhotoFileIDOri))
				Catch exPhoto As Exception
					WriteToLog(String.Format("Missing Photo for link ID: {0} [Photo ID: {1}]", intLinkIDOri, intPhotoFileIDOri), "", eTypeLogMessage.Warning)
					Continue Do
				End Try

				' When the row has no usable type (NULL or 0), the type is taken from the image
				' record of the translated photo file.
				If intMapPhotoTypeID < 1 Then
					intMapPhotoTypeID = Me.image.ImageGet(intMapPhotoTypeID, intPhotoFileIDNew).DocumentTypeID
				End If

				oImageDetail.ID = intLinkIDNew

				' The original IDs are read again from the reader and passed to SetID with the
				' matching translation map and a table label.
				oImageDetail.PersonID = Me.SetID(Me.transPeople, IIf(IsDBNull(rdr("PersonID")), 0, rdr("PersonID")), "People")
				oImageDetail.PhotoFileID = Me.SetID(Me.transPhotoFiles, IIf(IsDBNull(rdr("PhotoFileID")), 0, rdr("PhotoFileID")), "Photos")
				oImageDetail.DocumentTypeID = CInt(IIf(IsDBNull(rdr("DocumentTypeID")), 0, rdr("DocumentTypeID")))

				oImageDetail.SurnameID = Me.SetID(Me.transSurname, IIf(IsDBNull(rdr("SurnameID")), 0, rdr("SurnameID")), "Surname")
				oImageDetail.GivenID = Me.SetID(Me.transGiven, IIf(IsDBNull(rdr("GivenID")), 0, rdr("GivenID")), "Given")
				oImageDetail.StreetID = Me.SetID(Me.transStreet, IIf(IsDBNull(rdr("StreetID")), 0, rdr("StreetID")), "Street")
				oImageDetail.CityID = Me.SetID(Me.transCities, IIf(IsDBNull(rdr("CityID")), 0, rdr("CityID")), "City")
				oImageDetail.TownshipID = Me.SetID(Me.transTownship, IIf(IsDBNull(rdr("TownshipID")), 0, rdr("TownshipID")), "Township")
				oImageDetail.ParishID = Me.SetID(Me.transParish, IIf(IsDBNull(rdr("ParishID")), 0, rdr("ParishID")), "Parish")
				oImageDetail.CountyID = Me.SetID(Me.transCounty, IIf(IsDBNull(rdr("CountyID")), 0, rdr("CountyID")), "County")
				oImageDetail.StateID = Me.SetID(Me.transState, IIf(IsDBNull(rdr("StateID")), 0, rdr("StateID")), "States")
				oImageDetail.CountryID = Me.SetID(Me.transCountry, IIf(IsDBNull(rdr("CountryID")), 0, rdr("CountryID")), "Country")
				oImageDetail.PlaceID = Me.SetID(Me.transPlace, IIf(IsDBNull(rdr("PlaceID")), 0, rdr("PlaceID")), "Place")
				oImageDetail.RoleID = Me.SetID(Me.transRole, IIf(IsDBNull(rdr("RoleID")), 0, rdr("RoleID")), "Roles")

				' NULL text columns become empty strings, so the detail never carries DBNull into
				' ImageDetailUpdate.
				oImageDetail.Age = CStr((IIf(IsDBNull(rdr("Age")), "", rdr("Age"))))
				oImageDetail.Range = CStr(IIf(IsDBNull(rdr("Range")), "", rdr("Range")))
				oImageDetail.Township = CStr(IIf(IsDBNull(rdr("Township")), "", rdr("Township")))
				oImageDetail.Section = CStr(IIf(IsDBNull(rdr("Section")), "", rdr("Section")))
				oImageDetail.Latitude = CStr(IIf(IsDBNull(rdr("Latitude")), "", rdr("Latitude")))
				oImageDetail.Longtitude = CStr(IIf(IsDBNull(rdr("Longtitude")), "", rdr("Longtitude")))
				oImageDetail.Page = CStr(IIf(IsDBNull(rdr("Page")), "", rdr("Page")))

				oImageDetail.MapNo = CStr(IIf(IsDBNull(rdr("MapNo")), "", rdr("MapNo")))

				oImageDetail.Acres = CStr(IIf(IsDBNull(rdr("Acres")), "", rdr("Acres")))

				oImageDetail.Name = CStr(IIf(IsDBNull(rdr("Name")), "", rdr("Name")))
				oImageDetail.StreetNo = CStr(IIf(IsDBNull(rdr("StreetNo")), "", rdr("StreetNo")))
				oImageDetail.Remarks = CStr(IIf(IsDBNull(rdr("Remarks")), "", rdr("Remarks")))
				' A NULL UpdateDate falls back to GetDefDate().
				oImageDetail.UpdateDate = CDate(IIf(IsDBNull(rdr("UpdateDate")), GetDefDate(), rdr("UpdateDate")))
				oImageDetail.UpdatedBy = CStr(IIf(IsDBNull(rdr("UpdatedBy")), "", rdr("UpdatedBy")))

				' A row with no author is stamped with the current user and today's date,
				' replacing any UpdateDate read above.
				If String.IsNullOrEmpty(oImageDetail.UpdatedBy) Then
					oImageDetail.UpdatedBy = gstrUserName
					oImageDetail.UpdateDate = Now.Date
				End If

				' Only photo and map types are linked and counted; any other value, including a
				' type still below 1, is logged as unrecognized and the row is dropped.
				Select Case intMapPhotoTypeID
					Case CInt(CBLDoc.DocTypeEnum.dtPhoto), CInt(CBLDoc.DocTypeEnum.dtMap)
						' The link is created first and its detail written second, with the new
						' photo-file and person IDs passed as strings.
						image.Link(CInt(intMapPhotoTypeID), CStr(intPhotoFileIDNew), CStr(intPersonIDNew))
						image.ImageDetailUpdate(CInt(intMapPhotoTypeID), oImageDetail)
						intCount = intCount + 1
					Case Else
						WriteToLog(String.Format("Some map/photo link records had document types that were not recognized ID: {0}; Type: {1}.", intLinkIDOri.ToString, intMapPhotoTypeID), "DocumentType issue", eTypeLogMessage.Warning)
				End Select

			Catch ex As Exception
				' The log names both the original link ID and the new ID that was attempted;
				' DoEvents lets the form repaint during a long merge.
				strTypeID = intLinkIDOri.ToString
				WriteToLog(String.Format("Error processing map/photo link record: {0}; new ID attempted:'{1}'.", strTypeID, intLinkIDNew.ToString), ex.Message, eTypeLogMessage.Error)
				Application.DoEvents()
			End Try
		Loop
		' The count covers only rows actually linked, not those skipped for missing mappings or
		' unknown types.
		WriteToLog(String.Format("Person-Map/Photo links transfer completed. Records added: {0}", intCount), "", eTypeLogMessage.Information)
		rdr.Close()
		Application.DoEvents()


	End Sub

#End Region

#End Region


End Class

' Builds the children of a row in a virtual tree on demand, one level deeper each time a row is
' expanded. GetTreeRowChildren reads the parent cTreeRecords and maps its record type to a child
' type with GetNextChildType. It then loads one or two count tables from stored procedures, each
' given a one-column primary key, and passes them to GetChildCount with each new row's ID. At
' level 0 the children come from the shared gbTreeDataView, sorted by the tree's sort column.
' Below that, per-type helpers such as GetChildDocumentsbyPerson query by the parent's ID and
' append one cTreeRecords per row with its display columns filled.
Partial Friend Module MTreeLogic
	''' <summary>
	''' Depth at which expansion stops: a row whose Level equals this value returns from
	''' GetTreeRowChildren before any children are assigned, so with the root at level 0 the deepest
	''' rows built sit at this level.
	''' </summary>
	Public Const MAX_VT_LEVELS As Integer = 5

	''' <summary>
	''' Fills e.Children for the expanded row. Tcount and TcountImage are the tables in which each
	''' new child's own children are counted, so the table chosen for a child type must match the ID
	''' column of the helper that later receives it.
	''' </summary>
	Public Sub GetTreeRowChildren(ByVal e As Infralution.Controls.VirtualTree.GetChildrenEventArgs)
		Dim Tr As cTreeRecords = e.Row.Item
		Dim DSCount As DataSet
		Dim Tcount As DataTable
		Dim Tc() As DataColumn
		Dim Children As New ArrayList
		Dim ccount As Integer = 0
		Dim dRow As DataRowView
		Dim RecType As eTypeRecord
		Dim chRecType As eTypeRecord
		Dim DocumentType As Integer
		Dim TcountImage As DataTable
		Dim TcImage() As DataColumn
		Dim DSCountimage As DataSet
		Dim ChildLevel As Integer
		Dim ParentLevel As Integer
		Dim x As Integer

		' Exits before e.Children is assigned, so rows at the deepest level get no child list from
		' this method.
		If Tr.Level = MAX_VT_LEVELS Then
			Exit Sub
		End If

		' Assigned early so the event already refers to this list; at the end it is replaced by
		' the final list or by Nothing.
		e.Children = Children
		ParentLevel = Tr.Level

		ChildLevel = ParentLevel + 1
		RecType = Tr.RecType
		' At the root the count table is chosen by the root's own type, because its children are
		' rows of that same type; deeper rows use the next type in the hierarchy. Example: a
		' Person root loads person counts keyed on PersonID, while a Person row at level 1 maps to
		' DocImageResearch.
		If Tr.Level < 1 Then
			chRecType = RecType
		Else
			chRecType = GetNextChildType(Tr.RecType)
		End If

		' Each case runs a counting query and keys its result on the ID of the records that will
		' appear as children. The combined types also load TcountImage, because their children
		' come in two kinds with different ID columns, for example documents keyed on DocumentID
		' and images keyed on PhotoFileID. A type matching no case leaves both tables Nothing.
		Select Case chRecType
			Case eTypeRecord.Person
				DSCount = gclsDAClooz.SPExecute("qryCountDocsByPerson", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
				Tcount = DSCount.Tables(0)
				ReDim Tc(0)
				Tc(0) = Tcount.Columns("PersonID")
				Tcount.PrimaryKey = Tc
			Case eTypeRecord.Business
				DSCount = gclsDAClooz.SPExecute("qryCountDocsByBusiness", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
				Tcount = DSCount.Tables(0)
				ReDim Tc(0)
				Tc(0) = Tcount.Columns("BusinessID")
				Tcount.PrimaryKey = Tc
			Case eTypeRecord.Repository
				DSCount = gclsDAClooz.SPExecute("qryCountSourcesByRepos", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
				Tcount = DSCount.Tables(0)
				ReDim Tc(0)
				Tc(0) = Tcount.Columns("IDAR")
				Tcount.PrimaryKey = Tc
			Case eTypeRecord.Source
				DSCount = gclsDAClooz.SPExecute("qryCountDocsBySource", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
				Tcount = DSCount.Tables(0)
				ReDim Tc(0)
				Tc(0) = Tcount.Columns("SourceID")
				Tcount.PrimaryKey = Tc
			Case eTypeRecord.Document
				' Building documents count their people and businesses with their own query,
				' though both branches key the result on DocumentID.
				If Tr.DocType = CBLDoc.DocTypeEnum.dtBuilding Then
					DSCount = gclsDAClooz.SPExecute("qryCountPeopleBusByBuilding", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
					Tcount = DSCount.Tables(0)
					ReDim Tc(0)
					Tc(0) = Tcount.Columns("DocumentID")
					Tcount.PrimaryKey = Tc
				Else
					DSCount = gclsDAClooz.SPExecute("qryCountPeopleBusByDocs", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
					Tcount = DSCount.Tables(0)
					ReDim Tc(0)
					Tc(0) = Tcount.Columns("DocumentID")
					Tcount.PrimaryKey = Tc
				End If
			Case eTypeRecord.Image
				DSCount = gclsDAClooz.SPExecute("qryCountPeopleBusByImage", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
				Tcount = DSCount.Tables(0)
				ReDim Tc(0)
				Tc(0) = Tcount.Columns("PhotoFileID")
				Tcount.PrimaryKey = Tc
			Case eTypeRecord.Research
				DSCount = gclsDAClooz.SPExecute("qryCountPeopleBusByResearch", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
				Tcount = DSCount.Tables(0)
				ReDim Tc(0)
				Tc(0) = Tcount.Columns("DocumentID")
				Tcount.PrimaryKey = Tc
			Case eTypeRecord.PeopleBusiness
				DSCount = gclsDAClooz.SPExecute("qryCountDocsByPerson", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
				Tcount = DSCount.Tables(0)
				ReDim Tc(0)
				Tc(0) = Tcount.Columns("PersonID")
				Tcount.PrimaryKey = Tc
				DSCountimage = gclsDAClooz.SPExecute("qryCountDocsByBusiness", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
				TcountImage = DSCountimage.Tables(0)
				ReDim TcImage(0)
				TcImage(0) = TcountImage.Columns("BusinessID")
				TcountImage.PrimaryKey = TcImage
			Case eTypeRecord.DocImageResearch
				DSCount = gclsDAClooz.SPExecute("qryCountPeopleBusByDocs", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
				Tcount = DSCount.Tables(0)
				ReDim Tc(0)
				Tc(0) = Tcount.Columns("DocumentID")
				Tcount.PrimaryKey = Tc
				DSCountimage = gclsDAClooz.SPExecute("qryCountPeopleBusByImage", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
				TcountImage = DSCountimage.Tables(0)
				ReDim TcImage(0)
				TcImage(0) = TcountImage.Columns("PhotoFileID")
				TcountImage.PrimaryKey = TcImage
			Case eTypeRecord.SourceResearch
				DSCount = gclsDAClooz.SPExecute("qryCountDocsBySource", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
				Tcount = DSCount.Tables(0)
				ReDim Tc(0)
				Tc(0) = Tcount.Columns("SourceID")
				Tcount.PrimaryKey = Tc
				DSCountimage = gclsDAClooz.SPExecute("qryCountPeopleBusByResearch", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
				TcountImage = DSCountimage.Tables(0)
				ReDim TcImage(0)
				TcImage(0) = TcountImage.Columns("DocumentID")
				TcountImage.PrimaryKey = TcImage
		End Select

		' Root expansion: the children are the rows of the shared gbTreeDataView rather than the
		' result of a query on the parent's ID.
		If ParentLevel = 0 Then
			Dim c As Infralution.Controls.VirtualTree.Column
			c = e.Row.Tree.SortColumn
			' With no sort column chosen yet, the first column becomes the sort column, so
			' GetSortString always receives a column.
			If c Is Nothing Then
				e.Row.Tree.SortColumn = e.Row.Tree.Columns(0)
				c = e.Row.Tree.SortColumn
			End If

			gbTreeDataView.Sort = GetSortString(genmViewType, c)
			' x is stored in each child as its position in the sorted view, so the sort must be
			' applied before this loop.
			For x = 0 To gbTreeDataView.Count - 1
				dRow = gbTreeDataView.Item(x)
				DocumentType = Tr.DocType
				ccount = 0
				' Person, Business and Repository rows keep the parent's DocType. Only
				' document-like rows read DocumentTypeID, so for those types the view must hold
				' that column.
				Select Case RecType
					Case eTypeRecord.Person, eTypeRecord.Business, eTypeRecord.Repository
					Case eTypeRecord.Source, eTypeRecord.Document, eTypeRecord.Image, eTypeRecord.Research
						DocumentType = CInt(dRow("DocumentTypeID"))
				End Select

				ccount = GetChildCount(Tcount, CInt(dRow(Tr.IDName)), Tr.Level)
				' Children of the root keep the root's RecType and are placed at level 1.
				Children.Add(New cTreeRecords(x, CInt(dRow(Tr.IDName)), ChildLevel, DocumentType, Tr.IDName, Tr.RecType, ccount))
			Next
		End If

		' Below the root, the child type picks which helpers append to Children. Each helper
		' appends in call order, so a person's list shows documents, then buildings, then images,
		' then research.
		If ParentLevel > 0 Then
			Select Case chRecType
				Case eTypeRecord.PeopleBusiness
					' The helper runs twice: once with the person count table and False, and once
					' with the business count table and True.
					GetChildPeopleBusinessbyDocument(Children, Tr, Tcount, False)
					GetChildPeopleBusinessbyDocument(Children, Tr, TcountImage, True)
				Case eTypeRecord.DocImageResearch
					If Tr.RecType = eTypeRecord.Person Then
						GetChildDocumentsbyPerson(Children, Tr, Tcount)
						GetChildBuildingsbyPerson(Children, Tr, Tcount)
						' Images take TcountImage because image children are counted by
						' PhotoFileID; documents, buildings and research use the DocumentID-keyed
						' Tcount.
						GetChildImagesbyPerson(Children, Tr, TcountImage)
						GetChildResearchbyPerson(Children, Tr, Tcount)
					ElseIf Tr.RecType = eTypeRecord.Business Then
						GetChildDocumentsbyBusiness(Children, Tr, Tcount)
						GetChildBuildingsbyBusiness(Children, Tr, Tcount)
						GetChildImagesbyBusiness(Children, Tr, TcountImage)
						GetChildResearchbyBusiness(Children, Tr, Tcount)
					ElseIf Tr.RecType = eTypeRecord.Source Then
						GetChildDocumentsbySource(Children, Tr, Tcount)
						GetChildBuildingsbySource(Children, Tr, Tcount)
						GetChildImagesbySource(Children, Tr, TcountImage)
						GetChildResearchbySource(Children, Tr, Tcount)
					End If
				Case eTypeRecord.SourceResearch
					' Sources are counted in Tcount, keyed on SourceID, and research in
					' TcountImage, keyed on DocumentID.
					GetChildSourcesByRepository(Children, Tr, Tcount)
					GetChildResearchByRepository(Children, Tr, TcountImage)
			End Select

		End If
		' An empty list is replaced by Nothing, so a row with no matches has no child list at all.
		If Children.Count > 0 Then
			e.Children = Children
		Else
			e.Children = Nothing
		End If

		' Clears the query results once all helpers have run, since the count tables are only
		' needed while children are being created.
		If Not DSCount Is Nothing Then
			DSCount.Tables.Clear()
			Tcount = Nothing
			DSCount = Nothing
		End If

		If Not DSCountimage Is Nothing Then
			DSCountimage.Tables.Clear()
			Tcount = Nothing
			DSCountimage = Nothing
		End If
	End Sub

#Region "Utilities"
	''' <summary>
	''' Maps a parent's record type to the type of its children: Repository to SourceResearch;
	''' Source, Person and Business to DocImageResearch; Image, Document and Research to
	''' PeopleBusiness. Any other type leaves oRectype at the enum's default value, which
	''' GetTreeRowChildren then matches against its cases.
	''' </summary>
	Private Function GetNextChildType(ByVal parentrectype As eTypeRecord) As eTypeRecord
		Dim oRectype As eTypeRecord

		Select Case parentrectype
			Case eTypeRecord.Repository
				oRectype = eTypeRecord.SourceResearch
			Case eTypeRecord.Source
				oRectype = eTypeRecord.DocImageResearch
			Case eTypeRecord.Image
				oRectype = eTypeRecord.PeopleBusiness
			Case eTypeRecord.Document
				oRectype = eTypeRecord.PeopleBusiness
			Case eTypeRecord.Person
				oRectype = eTypeRecord.DocImageResearch
			Case eTypeRecord.Business
				oRectype = eTypeRecord.DocImageResearch
			Case eTypeRecord.Research
				oRectype = eTypeRecord.PeopleBusiness
		End Select

		Return oRectype
	End Function

	''' <summary>
	''' Appends one Document child per document linked to the person tr.ID, in Year order. Each
	''' child shows its ID, its type name, the person's name and role, and a location.
	''' </summary>
	Private Sub GetChildDocumentsbyPerson(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)
		Dim oTr As cTreeRecords
		Dim Ds As DataSet
		Dim dv As DataView
		Dim x As Integer
		Dim index As Integer
		Dim ParentLevel As Integer = tr.Level
		Dim ChildLevel As Integer = ParentLevel + 1
		Dim childcount As Integer
		Dim ChRecType As eTypeRecord
		Dim DocType As Integer
		Dim pId As OleDb.OleDbParameter
		Dim cArrayList As ArrayList = New ArrayList


		pId = New OleDb.OleDbParameter("@PersonID", tr.ID)
		childcount = 0
		cArrayList.Add(pId)
		Ds = gclsDAClooz.SPExecute("qryAllDocsForPersonID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, cArrayList)
		Ds.Tables(0).TableName = "tblDocuments"
		FillwithEvents(Ds)
		dv = Ds.Tables(0).DefaultView
		DocType = 0
		dv.Sort = "[Year]"
		ChRecType = eTypeRecord.Document
		Dim oSb As System.Text.StringBuilder
		Dim s, s2 As String
		' The loop bound comes from the table's row count, but rows are read through the sorted
		' view, so x follows Year order and becomes the child's stored position.
		For x = 0 To Ds.Tables(0).Rows.Count - 1
			Dim dr As DataRowView = dv.Item(x)
			' DocType stays 0 when the query returns no DocumentTypeID column, and a null type
			' also becomes 0.
			If Ds.Tables(0).Columns.Contains("DocumentTypeID") Then
				DocType = IIf(IsDBNull(dr.Item("DocumentTypeID")), 0, dr.Item("DocumentTypeID"))
			End If
			' Counted in Tbl by DocumentID; the parent's level is passed, not the child's.
			childcount = GetChildCount(Tbl, dr.Item("DocumentID"), tr.Level)
			index = ChildIDs.Add(New cTreeRecords(x, dr.Item("DocumentID"), ChildLevel, DocType, "DocumentID", ChRecType, childcount))
			oTr = ChildIDs(index)
			' Example: DocumentID 123 with PersonalFileID 45 gives "123 (45)"; a null file ID
			' gives "123 " with a trailing space.
			oTr.Column1 = String.Format("{0} {1}", IIf(IsDBNull(dr.Item("DocumentID")), "", _
					dr.Item("DocumentID")).ToString, _
					IIf(IsDBNull(dr.Item("PersonalFileID")), "", "(" & dr.Item("PersonalFileID") & ")"))
			oTr.Column2 = GetDocumentTypeName(dr)
			oSb = New System.Text.StringBuilder
			' Builds surname, given name and role, showing a blank name part as underscores.
			' Example: Surname Smith, empty AlternateGiven and Role Witness give "Smith,______,
			' Witness".
			s = CStr(IIf(IsDBNull(dr.Item("Surname")), "", dr.Item("Surname")))
			If s = "" Then
				oSb.Append("______")
			Else
				oSb.Append(s)
			End If

			s = CStr(IIf(IsDBNull(dr.Item("AlternateGiven")), "", dr.Item("AlternateGiven")))
			If s = "" Then
				oSb.Append(",______")
			Else
				oSb.Append(", " & s)
			End If
			s = CStr(IIf(IsDBNull(dr.Item("Role")), "", dr.Item("Role")))
			If s > "" Then
				oSb.Append(", " & s)
			End If
			' For generic documents, a role starting with "father" in any letter case adds age and
			' occupation; s still holds the role here. Example: Age 34 and Occupation Farmer
			' append "  (Age: 34; Farmer)", and if only one of them is present, that one is shown
			' alone.
			If DocType = CBLDoc.DocTypeEnum.dtGenericDocument Then
				' 12/09/2011 Military Age
				If s.ToLower.StartsWith("father") Then
					s = CStr(IIf(IsDBNull(dr.Item("Age")), "", dr.Item("Age")))
					s2 = CStr(IIf(IsDBNull(dr.Item("Occupation")), "", dr.Item("Occupation")))
					If s2 > "" Then
						If s > "" Then
							s = s & "; " & s2
						Else
							s = s2
						End If
					End If
					If s > "" Then
						oSb.Append("  (Age: " & s & ")")
					End If
				End If
				' end of 12/09/2011 change
			End If

			oTr.Column3 = oSb.ToString

			' Marriage records show no location; every other type takes it from GetStdLocation.
			If DocType = CBLDoc.DocTypeEnum.dtMarriageRecord Then
				oTr.Column4 = ""
			Else
				oTr.Column4 = GetStdLocation(dr)
			End If
		Next
	End Sub

#Region "Individual Child ArrayList Procs -'One for Each Child'"
	''' <summary>
	''' Appends one Image child per image linked to the person, in PhotoFileID order, and counts
	''' each image's children in the PhotoFileID-keyed table passed in.
	''' </summary>
	Private Sub GetChildImagesbyPerson(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)

		Dim oTr As cTreeRecords
		Dim Ds As DataSet
		Dim dv As DataView
		Dim x As Integer
		Dim index As Integer
		Dim ParentLevel As Integer = tr.Level
		Dim ChildLevel As Integer = ParentLevel + 1
		Dim childcount As Integer
		Dim ChRecType As eTypeRecord
		Dim DocType As Integer

		Dim pId As OleDb.OleDbParameter
		Dim cArrayList As ArrayList = New ArrayList


		pId = New OleDb.OleDbParameter("@PersonID", tr.ID)
		childcount = 0
		cArrayList.Add(pId)
		Ds = gclsDAClooz.SPExecute("qryAllImagesForPersonID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, cArrayList)
		Ds.Tables(0).TableName = "tblImages"
		FillwithEvents(Ds)
		dv = Ds.Tables(0).DefaultView
		DocType = 0
		dv.Sort = "[PhotoFileID]"
		ChRecType = eTypeRecord.Image
		For x = 0 To Ds.Tables(0).Rows.Count - 1
			Dim dr As DataRowView = dv.Item(x)
			If Ds.Tables(0).Columns.Contains("DocumentTypeID") Then
				DocType = IIf(IsDBNull(dr.Item("DocumentTypeID")), 0, dr.Item("DocumentTypeID"))
			End If
			childcount = GetChildCount(Tbl, dr.Item("PhotoFileID"), tr.Level)
			index = ChildIDs.Add(New cTreeRecords(x, dr.Item("PhotoFileID"), ChildLevel, DocType, "PhotoFileID", ChRecType, childcount))
			oTr = ChildIDs(index)

			oTr.Column1 = String.Format("{0} {1}", IIf(IsDBNull(dr.Item("PhotoFileID")), "", _
					dr.Item("PhotoFileID")).ToString, _
					IIf(IsDBNull(dr.Item("PhotoFile")), "", "(" & dr.Item("PhotoFile") & ")"))


			' Maps of people and of businesses both show as "(Map) "; every other type shows as "(Photo) ".
			If DocType = CBLDoc.DocTypeEnum.dtMap Or DocType = CBLDoc.DocTypeEnum.dtMapBus Then
				oTr.Column2 = "(Map) "
			Else
				oTr.Column2 = "(Photo) " ' leave it at Photo
			End If

			' Event and Subject are joined by "- " only when both are present. Example: Event
			' Wedding and Subject Church give "(Photo) Wedding- Church"; with only a Subject of
			' Church it gives "(Photo) Church".
			oTr.Column2 &= IIf(IsDBNull(dr.Item("Event")), "", dr.Item("Event"))

			If Not IsDBNull(dr.Item("Event")) And Not IsDBNull(dr.Item("Subject")) Then
				oTr.Column2 &= "- "
			End If
			oTr.Column2 &= IIf(IsDBNull(dr.Item("Subject")), "", dr.Item("Subject"))

			'columns 3/4 are same for all levels - desc/file path
			oTr.Column3 = CStr(IIf(IsDBNull(dr.Item("Description")), "", dr.Item("Description")))
			oTr.Column4 = CStr(IIf(IsDBNull(dr.Item("File")), "", dr.Item("File")))

		Next
	End Sub
	''' <summary>
	''' Appends one Research child per research record linked to the person, ordered by SD and keyed
	''' on DocumentID. Unlike the document and image helpers, it does not pass its DataSet to
	''' FillwithEvents.
	''' </summary>
	Private Sub GetChildResearchbyPerson(ByRef ChildIDs As ArrayList, ByRef tr As cTreeRecords, ByRef Tbl As DataTable)
		Dim oTr As cTreeRecords
		Dim Ds As DataSet
		Dim dv As DataView
		Dim x As Integer
		Dim index As Integer
		Dim ParentLevel As Integer = tr.Level
		Dim ChildLevel As Integer = ParentLevel + 1
		Dim childcount As Integer
		Dim ChRecType As eTypeRecord
		Dim DocType As Integer

		Dim pId As OleDb.OleDbParameter
		Dim cArrayList As ArrayList = New ArrayList


		pId = New OleDb.OleDbParameter("@PersonID", tr.ID)
		childcount = 0
		cArrayList.Add(pId)

		Ds = gclsDAClooz.SPExecute("qryAllResearchForPersonID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, cArrayList)
		Ds.Tables(0).TableName = "tblResearch"
		dv = Ds.Tables(0).DefaultView
		DocType = 0
		dv.Sort = "[SD]"
		ChRecType = eTypeRecord.Research

		For x = 0 To Ds.Tables(0).Rows.Count - 1
			Dim dr As DataRowView = dv.Item(x)
			If Ds.Tables(0).Columns.Contains("DocumentTypeID") Then
				DocType = IIf(IsDBNull(dr.Item("DocumentTypeID")), 0, dr.Item("DocumentTypeID"))
			End If

			childcount = GetChildCount(Tbl, dr.Item("DocumentID"), tr.Level)
			index = ChildIDs.Add(New cTreeRecords(x, dr.Item("DocumentID"), ChildLevel, DocType, "DocumentID", ChRecType, childcount))
			oTr = ChildIDs(index)

			Dim oSb As New System.Text.StringBuilder
			' Column1 is SD followed by Roll# in brackets, or SD alone when Roll# is null or
			' empty.
			Dim s As String = CStr(IIf(IsDBNull(dr.Item("SD")), "", dr.Item("SD")))
			oSb.Append(s)
			s = CStr(IIf(IsDBNull(dr.Item("Roll#")), "", dr.Item("Roll#")))
			If Not String.IsNullOrEmpty(s) Then
				oSb.Append(String.Format(" ({0})", s))
			End If
			oTr.Column1 = oSb.ToString
			oTr.Column2 = "(Research) " & IIf(IsDBNull(dr.Item("Search Objective")), "", dr.Item("Search Objective"))

			oTr.Column3 = CStr(IIf(IsDBNull(dr.Item("ED")), "", dr.Item("ED")))

			s = CStr(IIf(IsDBNull(dr.Item("Description")), "", dr.Item("Description")))
			' Long descriptions are cut short; for example, a 300-character description keeps only
			' its first 252 characters.
			If s.Length > 253 Then
				s = s.Substring(0, 252)
			End If
			oTr.Column4 = s
		Next
	End Sub
#End Region

#End Region
End Module

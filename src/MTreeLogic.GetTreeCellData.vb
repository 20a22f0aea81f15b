' Supplies the text for each cell of a VirtualTree on demand, working from the row's cTreeRecords
' item and the column's name. Root rows (Level 1) are read live from the shared DataView
' gbTreeDataView, at the row's Index. For these rows the field names depend on both the column and
' the global view type genmViewType. Nested rows instead use strings already stored on the
' cTreeRecords item. Each result is built in a StringBuilder and written to e.CellData.Value. If
' gbTreeDataView is Nothing, the sub returns without setting any value.
Imports Clooz.CBLCommon
Partial Module MTreeLogic

#Region "Tree Methods"


	''' <summary>
	''' Handles one cell per call. e.Row.Item is assigned to a cTreeRecords variable, so every tree
	''' row must carry that type. The row's Level decides whether the text comes from the DataView
	''' or from the item's own column strings.
	''' </summary>
	Public Sub GetTreeCellData(ByVal e As Infralution.Controls.VirtualTree.GetCellDataEventArgs)

		'Returns references to the item and column being displayed in a VirtualTree, to allow
		'the program to determine the data to display

		Dim myData As cTreeRecords
		Dim myColumnName As String
		Dim myLevel As Integer
		' Collects the optional pieces of a cell so that separators such as ", " or " " are only
		' added between parts that actually exist.
		Dim newText As New System.Text.StringBuilder

		myData = e.Row.Item
		myColumnName = e.Column.Name
		myLevel = myData.Level

		' With no DataView loaded, nothing is written to e.CellData.Value for either branch,
		' including nested rows.
		If gbTreeDataView Is Nothing Then Exit Sub

		' Only Level 1 reads the DataView. Every other Level value goes to the nested branch, not
		' just 2.
		If myLevel = 1 Then

			'This is the main level.  Two important considerations:  (1) SortIndex is a DataView built on the main table
			'containing the ONLY not nested items in the tree.  That's because only main table items are shown until the user
			'expends the tree for that root item.  (2) Since DataView is pulled from the main table, it's records contain
			'the unique, "Role/Reference Key" field (ie - ID in the main table).  That field can be used in calls to
			'find the additional data for this record, if it's collapsed/hidden.  It can also be used to find the proper
			'record in the main table for deletion--no need to slog through and compare DataView field text with the
			'various tables' record fields.

			'Use DataView and retrieve data by field name.

			Dim DataFromDataView As DataRowView

			' myData.Index is used as a row position in gbTreeDataView, so it must match the
			' view's current sort and filter. An index at or beyond the view's Count makes Item
			' throw.
			DataFromDataView = gbTreeDataView.Item(myData.Index)

			' A column name not listed below leaves newText empty, so the cell still receives "".
			Select Case myColumnName
				Case "colMain1"
					' Inside each column, the view type chooses which fields to read. A view type
					' with no Case under a column gives an empty cell for that column.
					Select Case genmViewType
						Case enmViewTypes.vtBusinesses
							Dim Temp As String
							' ToString on a DBNull ID gives an empty string rather than throwing.
							' The result is then passed through InsertString with the arguments
							' shown before it is appended.
							Temp = DataFromDataView("BusinessID").ToString
							Temp = InsertString(Temp, 0, 6, 6, False)
							newText.Append(Temp)
						Case enmViewTypes.vtDocuments, enmViewTypes.vtAllCensuses, _
						 enmViewTypes.vtBuildings, enmViewTypes.vtCensusSubst, _
				 enmViewTypes.vtUKCensuses, enmViewTypes.vtFRCensuses, enmViewTypes.vtGRCensuses, _
				 enmViewTypes.vtIRCensuses, enmViewTypes.vtNRWCensuses, enmViewTypes.vtCANCensuses, _
						 enmViewTypes.vtUSCensuses
							Dim Temp As String
							' IIf evaluates both of its branches. The IsDBNull test only chooses
							' which result is kept, so a null field ends up as "".
							Temp = IIf(IsDBNull(DataFromDataView("DocumentID")), "", DataFromDataView("DocumentID"))
							newText.Append(Temp)
						Case enmViewTypes.vtResearch
							Dim Temp As String
							' Research rows show SD followed by the roll number in parentheses.
							' For example, SD "12" with Roll# "345" gives "12 (345)", while an
							' empty Roll# gives just "12".
							Temp = IIf(IsDBNull(DataFromDataView("SD")), "", DataFromDataView("SD"))
							newText.Append(Temp)
							'Add Roll number, if any
							Temp = IIf(IsDBNull(DataFromDataView("Roll#")), "", DataFromDataView("Roll#"))
							If Not String.IsNullOrEmpty(Temp) Then
								newText.Append(String.Format(" ({0})", Temp))
							End If
						Case enmViewTypes.vtPeople
							Dim Temp As String
							' ToString again turns a DBNull ID into "" for this and the following
							' ID columns.
							Temp = DataFromDataView("PersonID").ToString
							newText.Append(Temp)
						Case enmViewTypes.vtImages
							'First column name = ID
							Dim Temp As String
							Temp = DataFromDataView("PhotoFileID").ToString
							newText.Append(Temp)
						Case enmViewTypes.vtRepository
							Dim Temp As String
							Temp = DataFromDataView("IDAR").ToString
							newText.Append(Temp)
						Case enmViewTypes.vtSources
							'First column name = ID
							Dim Temp As String
							Temp = DataFromDataView("SourceID").ToString
							newText.Append(Temp)
					End Select

				Case "colMain2"
					Select Case genmViewType
						Case enmViewTypes.vtBusinesses
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("Business/Organization Name")), "", DataFromDataView("Business/Organization Name"))
							newText.Append(Temp)
						Case enmViewTypes.vtDocuments, enmViewTypes.vtBuildings, enmViewTypes.vtCensusSubst
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("PersonalFileID")), "", DataFromDataView("PersonalFileID"))
							newText.Append(Temp)
						Case enmViewTypes.vtUKCensuses, enmViewTypes.vtFRCensuses, _
						  enmViewTypes.vtGRCensuses, enmViewTypes.vtIRCensuses, _
						  enmViewTypes.vtNRWCensuses, enmViewTypes.vtCANCensuses, enmViewTypes.vtUSCensuses, _
						  enmViewTypes.vtAllCensuses
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("Personal File #")), "", DataFromDataView("Personal File #"))
							newText.Append(Temp)
						Case enmViewTypes.vtImages
							Dim Temp As String
							' Event and Subject are joined with ", " only when both are present.
							' For example, Event "" with Subject "Smith" gives "Smith", not ",
							' Smith".
							Temp = IIf(IsDBNull(DataFromDataView("Event")), "", DataFromDataView("Event"))
							newText.Append(Temp)
							Dim Temp2 As String
							Temp2 = IIf(IsDBNull(DataFromDataView("Subject")), "", DataFromDataView("Subject"))
							If Not String.IsNullOrEmpty(Temp2) Then
								If Not String.IsNullOrEmpty(Temp) Then newText.Append(", ")
								newText.Append(Temp2)
							End If

						Case enmViewTypes.vtPeople
							'Consider surname 1 or 2; and given name 1 or 2
							Dim Temp As String
							' Missing names are shown as runs of underscores. A null Surname with
							' Given "Ann" gives "______, Ann". Surname "Lee" with a null Given
							' gives "Lee,______", since the placeholder carries no space after the
							' comma. Both null gives "______,______".
							Temp = IIf(IsDBNull(DataFromDataView("Surname")), "", DataFromDataView("Surname"))
							If Temp = "" Then
								newText.Append("______")
							Else
								newText.Append(Temp)
							End If
							Temp = IIf(IsDBNull(DataFromDataView("Given")), "", DataFromDataView("Given"))
							If Temp = "" Then
								newText.Append(",______")
							Else
								newText.Append(", " + Temp)
							End If
						Case enmViewTypes.vtRepository
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("AddrName")), "", DataFromDataView("AddrName"))
							newText.Append(Temp)
						Case enmViewTypes.vtResearch
							'Perhaps the first part of the search objective would be best?
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("Search Objective")), "", DataFromDataView("Search Objective"))
							newText.Append(Temp)
						Case enmViewTypes.vtSources
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("Source Title")), "", DataFromDataView("Source Title"))
							newText.Append(Temp)
					End Select

				Case "colMain3"
					Select Case genmViewType
						Case enmViewTypes.vtBuildings
							Dim Temp As String
							' Type and Street are separated by a comma and two spaces, and Street
							' is wrapped in parentheses. For example, "House" and "Main" give
							' "House,  (Main)", and Street alone gives "(Main)".
							Temp = IIf(IsDBNull(DataFromDataView("Type")), "", DataFromDataView("Type"))
							newText.Append(Temp)
							Dim Temp2 As String
							Temp2 = IIf(IsDBNull(DataFromDataView("Street")), "", DataFromDataView("Street"))
							If Temp.Length > 0 And Temp2.Length > 0 Then newText.Append(",  ")
							If Temp2.Length > 0 Then newText.Append(String.Format("({0})", Temp2))
						Case enmViewTypes.vtBusinesses
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("Owner Name")), "", DataFromDataView("Owner Name"))
							newText.Append(Temp)
						Case enmViewTypes.vtAllCensuses, enmViewTypes.vtUKCensuses, _
				 enmViewTypes.vtFRCensuses, enmViewTypes.vtGRCensuses, _
				 enmViewTypes.vtIRCensuses, enmViewTypes.vtNRWCensuses, _
				 enmViewTypes.vtCANCensuses, enmViewTypes.vtUSCensuses
							Dim Temp As String
							' The Year is followed by a space and the document name that
							' DocNameStr returns for DocumentTypeID.
							Temp = IIf(IsDBNull(DataFromDataView("Year")), "", DataFromDataView("Year"))
							newText.Append(Temp)
							'Update third column
							Dim docType As CBLDoc.DocTypeEnum
							' DocumentTypeID is read without a DBNull check before being converted
							' to CBLDoc.DocTypeEnum.
							docType = DataFromDataView("DocumentTypeID")
							' This space is appended even when Year is empty.
							newText.Append(" ")
							newText.Append(DocNameStr(docType))

						Case enmViewTypes.vtCensusSubst
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("Year")), "", DataFromDataView("Year"))
							newText.Append(Temp)
							'Divide year and event with a space only if there is both a year and an event
							Dim Temp2 As String
							Temp2 = IIf(IsDBNull(DataFromDataView("Event")), "", DataFromDataView("Event"))
							' With Year "1900" and Event "" the result is "1900". With both filled
							' in, they are joined by a single space.
							If Not String.IsNullOrEmpty(Temp2) AndAlso Not String.IsNullOrEmpty(Temp) Then newText.Append(" ")
							newText.Append(Temp2)
						Case enmViewTypes.vtDocuments
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("Year")), "", DataFromDataView("Year"))
							newText.Append(Temp)
							'Divide year and event with a space only if there is both a year and an event
							Dim Temp2 As String
							Temp2 = IIf(IsDBNull(DataFromDataView("Event")), "", DataFromDataView("Event"))
							If Not String.IsNullOrEmpty(Temp2) AndAlso Not String.IsNullOrEmpty(Temp) Then newText.Append(" ")
							newText.Append(Temp2)

							Dim Temp3 As String
							' DocumentType is read without a DBNull check and always appended in
							' square brackets. A space goes before it only if Year or Event
							' already added text. For example, "1900 Probate" plus type "Will"
							' gives "1900 Probate [Will]", and with nothing before it gives
							' "[Will]".
							Temp3 = DataFromDataView("DocumentType")
							If newText.Length > 0 Then newText.Append(" ")
							newText.Append(String.Format("[{0}]", Temp3))

						Case enmViewTypes.vtImages
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("Description")), "", DataFromDataView("Description"))
							newText.Append(Temp)
						Case enmViewTypes.vtPeople
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("AltSurnames")), "", DataFromDataView("AltSurnames"))
							newText.Append(Temp)
						Case enmViewTypes.vtRepository
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("Address1")), "", DataFromDataView("Address1"))
							newText.Append(Temp)
						Case enmViewTypes.vtResearch
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("ED")), "", DataFromDataView("ED"))
							newText.Append(Temp)
						Case enmViewTypes.vtSources
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("Source Author")), "", DataFromDataView("Source Author"))
							newText.Append(Temp)
					End Select

				Case "colMain4"
					Select Case genmViewType
						Case enmViewTypes.vtBusinesses
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("Date Opened")), "", DataFromDataView("Date Opened"))
							If Not String.IsNullOrEmpty(Temp) Then
								newText.Append(String.Format("Opened: {0}", Temp))
							End If
							Dim Temp2 As String
							Temp2 = IIf(IsDBNull(DataFromDataView("Date Closed")), "", DataFromDataView("Date Closed"))
							If Not String.IsNullOrEmpty(Temp2) Then
								If Not String.IsNullOrEmpty(Temp) Then
									newText.Append(", ")
								End If
								newText.Append(String.Format("Closed: {0}", Temp2))
							End If
						Case enmViewTypes.vtFRCensuses
							'City, district, county, country
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("City")), "", DataFromDataView("City"))
							' HasSomething records whether any earlier part was written. A ", " is
							' added only before a part that follows one, so empty parts never
							' leave doubled or leading commas. For example, City "", District "A",
							' County "", Country "B" gives "A, B".
							Dim HasSomething As Boolean = False
							If Temp.Length > 0 Then newText.Append(Temp) : HasSomething = True
							Temp = IIf(IsDBNull(DataFromDataView("District")), "", DataFromDataView("District"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If
							Temp = IIf(IsDBNull(DataFromDataView("County")), "", DataFromDataView("County"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If
							Temp = IIf(IsDBNull(DataFromDataView("Country")), "", DataFromDataView("Country"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If

						Case enmViewTypes.vtGRCensuses
							'Village, district(state), region(?), country
							Dim Temp As String
							' This view reads Village, State/Province and Country only, using the
							' same comma-joining pattern.
							Temp = IIf(IsDBNull(DataFromDataView("Village")), "", DataFromDataView("Village"))
							Dim HasSomething As Boolean = False
							If Temp.Length > 0 Then newText.Append(Temp) : HasSomething = True
							Temp = IIf(IsDBNull(DataFromDataView("State/Province")), "", DataFromDataView("State/Province"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If
							Temp = IIf(IsDBNull(DataFromDataView("Country")), "", DataFromDataView("Country"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If

						Case enmViewTypes.vtNRWCensuses
							'village (city), parish (district), county, state/prov, country
							Dim Temp As String
							' Reads City, Parish, County and Country, in that order.
							Temp = IIf(IsDBNull(DataFromDataView("City")), "", DataFromDataView("City"))
							Dim HasSomething As Boolean = False
							If Temp.Length > 0 Then newText.Append(Temp) : HasSomething = True
							Temp = IIf(IsDBNull(DataFromDataView("Parish")), "", DataFromDataView("Parish"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If
							Temp = IIf(IsDBNull(DataFromDataView("County")), "", DataFromDataView("County"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If
							Temp = IIf(IsDBNull(DataFromDataView("Country")), "", DataFromDataView("Country"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If

						' Buildings and three census views share the city, township, county, state
						' and country layout. They differ only in the state field's name.
						Case enmViewTypes.vtBuildings, enmViewTypes.vtAllCensuses, enmViewTypes.vtCANCensuses, enmViewTypes.vtUSCensuses
							'city, township, county, state, country
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("City")), "", DataFromDataView("City"))
							Dim HasSomething As Boolean = False
							If Temp.Length > 0 Then newText.Append(Temp) : HasSomething = True
							Temp = IIf(IsDBNull(DataFromDataView("Township")), "", DataFromDataView("Township"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If
							Temp = IIf(IsDBNull(DataFromDataView("County")), "", DataFromDataView("County"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If
							' The Buildings view reads a field named "State", while the census
							' views here read "State/Province".
							If genmViewType = enmViewTypes.vtBuildings Then
								Temp = IIf(IsDBNull(DataFromDataView("State")), "", DataFromDataView("State"))
							Else
								Temp = IIf(IsDBNull(DataFromDataView("State/Province")), "", DataFromDataView("State/Province"))
							End If
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If
							Temp = IIf(IsDBNull(DataFromDataView("Country")), "", DataFromDataView("Country"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If

						Case enmViewTypes.vtIRCensuses
							'city, county, country
							Dim Temp As String
							' Reads City, County and Country only.
							Temp = IIf(IsDBNull(DataFromDataView("City")), "", DataFromDataView("City"))
							Dim HasSomething As Boolean = False
							If Temp.Length > 0 Then newText.Append(Temp) : HasSomething = True
							Temp = IIf(IsDBNull(DataFromDataView("County")), "", DataFromDataView("County"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If
							Temp = IIf(IsDBNull(DataFromDataView("Country")), "", DataFromDataView("Country"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If

						Case enmViewTypes.vtUKCensuses
							'city, township, county, country
							Dim Temp As String
							' Reads the same fields as the shared case above, but without any
							' state field.
							Temp = IIf(IsDBNull(DataFromDataView("City")), "", DataFromDataView("City"))
							Dim HasSomething As Boolean = False
							If Temp.Length > 0 Then newText.Append(Temp) : HasSomething = True
							Temp = IIf(IsDBNull(DataFromDataView("Township")), "", DataFromDataView("Township"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If
							Temp = IIf(IsDBNull(DataFromDataView("County")), "", DataFromDataView("County"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If
							Temp = IIf(IsDBNull(DataFromDataView("Country")), "", DataFromDataView("Country"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If

						Case enmViewTypes.vtCensusSubst
							'city, state, country
							Dim HasSomething As Boolean = False
							Dim Temp As String
							' Reads City, State and Country.
							Temp = IIf(IsDBNull(DataFromDataView("City")), "", DataFromDataView("City"))
							If Temp.Length > 0 Then newText.Append(Temp) : HasSomething = True
							Temp = IIf(IsDBNull(DataFromDataView("State")), "", DataFromDataView("State"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If
							Temp = IIf(IsDBNull(DataFromDataView("Country")), "", DataFromDataView("Country"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If

						Case enmViewTypes.vtDocuments
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("Description")), "", DataFromDataView("Description"))
							newText.Append(Temp)
						Case enmViewTypes.vtImages
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("File")), "", DataFromDataView("File"))
							newText.Append(Temp)
						Case enmViewTypes.vtPeople
							Dim Temp As String
							' Each year gets a short label. For example, birth 1850, no marriage
							' year and death 1900 give "b: 1850, d: 1900". The last part does not
							' update the flag, because nothing is appended after it.
							Temp = IIf(IsDBNull(DataFromDataView("BirthYear")), "", DataFromDataView("BirthYear"))
							Dim HasSomething As Boolean = False
							If Temp.Length > 0 Then
								newText.Append(String.Format("b: {0}", Temp))
								HasSomething = True
							End If

							Temp = IIf(IsDBNull(DataFromDataView("MarriageYear")), "", DataFromDataView("MarriageYear"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(String.Format("m: {0}", Temp))
								HasSomething = True
							End If

							Temp = IIf(IsDBNull(DataFromDataView("DeathYear")), "", DataFromDataView("DeathYear"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(String.Format("d: {0}", Temp))
							End If
						Case enmViewTypes.vtRepository
							'City, State, Country
							Dim Temp As String
							' Reads City, State and Country, in the same pattern as the census
							' substitutes.
							Temp = IIf(IsDBNull(DataFromDataView("City")), "", DataFromDataView("City"))
							Dim HasSomething As Boolean = False
							If Temp.Length > 0 Then newText.Append(Temp) : HasSomething = True
							Temp = IIf(IsDBNull(DataFromDataView("State")), "", DataFromDataView("State"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If
							Temp = IIf(IsDBNull(DataFromDataView("Country")), "", DataFromDataView("Country"))
							If Temp.Length > 0 Then
								If HasSomething Then newText.Append(", ")
								newText.Append(Temp)
								HasSomething = True
							End If

						Case enmViewTypes.vtResearch
							Dim Temp As String
							Temp = IIf(IsDBNull(DataFromDataView("Description")), "", DataFromDataView("Description"))
							' A description longer than 253 characters is cut to its first 252.
							' For example, 300 characters become 252, while a description of
							' exactly 253 characters is left whole.
							If Temp.Length > 253 Then Temp = Temp.Substring(0, 252)
							newText.Append(Temp)
						Case enmViewTypes.vtSources
							Dim Temp As String
							' Sources show the SourceLabel field in this column.
							Temp = IIf(IsDBNull(DataFromDataView("SourceLabel")), "", DataFromDataView("SourceLabel"))
							newText.Append(Temp)
					End Select
				' People and Businesses read differently named alternate-ID fields. Every other
				' view type leaves this column empty.
				Case "colAlternatePersonID"
					Select Case genmViewType
						Case enmViewTypes.vtPeople
							' StringBuilder.Append(Object) uses the value's ToString, so a DBNull
							' field appends "" here and in the Sync columns below.
							newText.Append(DataFromDataView("AlternatePersonID"))
						Case enmViewTypes.vtBusinesses
							newText.Append(DataFromDataView("AlternateBusinessID"))
					End Select
				' People and Businesses read the same SyncID field name. Other view types give an
				' empty cell, and the same holds for SyncID2 to SyncID4.
				Case "colSyncID"
					Select Case genmViewType
						Case enmViewTypes.vtPeople
							newText.Append(DataFromDataView("SyncID"))
						Case enmViewTypes.vtBusinesses
							newText.Append(DataFromDataView("SyncID"))
					End Select
				Case "colSyncID2"
					Select Case genmViewType
						Case enmViewTypes.vtPeople
							newText.Append(DataFromDataView("SyncID2"))
						Case enmViewTypes.vtBusinesses
							newText.Append(DataFromDataView("SyncID2"))
					End Select
				Case "colSyncID3"
					Select Case genmViewType
						Case enmViewTypes.vtPeople
							newText.Append(DataFromDataView("SyncID3"))
						Case enmViewTypes.vtBusinesses
							newText.Append(DataFromDataView("SyncID3"))
					End Select
				Case "colSyncID4"
					Select Case genmViewType
						Case enmViewTypes.vtPeople
							newText.Append(DataFromDataView("SyncID4"))
						Case enmViewTypes.vtBusinesses
							newText.Append(DataFromDataView("SyncID4"))
					End Select
			End Select

			' Every Level 1 cell receives a string, even when no field matched and the text is
			' empty.
			e.CellData.Value = newText.ToString

		Else

			' Starting from "" means an unlisted column name yields an empty cell rather than
			' Nothing.
			Dim Temp As String = ""

			'This is a nested level.  Use the cTreeRecord immediately found
			'and retrieve data by column name.

			Select Case myColumnName
				Case "colMain1"
					' Nested rows carry their display strings on the cTreeRecords item itself.
					' This branch therefore needs no DataView lookup and does not use
					' myData.Index.
					Temp = myData.Column1
				Case "colMain2"
					Temp = myData.Column2
				Case "colMain3"
					Temp = myData.Column3
				Case "colMain4"
					Temp = myData.Column4
				Case "colAlternatePersonID"
					' The alternate-ID and four Sync columns map onto AltID and Sync1 to Sync4.
					' This mirrors the column names handled in the Level 1 branch.
					Temp = myData.AltID
				Case "colSyncID"
					Temp = myData.Sync1
				Case "colSyncID2"
					Temp = myData.Sync2
				Case "colSyncID3"
					Temp = myData.Sync3
				Case "colSyncID4"
					Temp = myData.Sync4

			End Select

			' The stored string is passed through unchanged, with no null or formatting checks
			' like those applied to root rows.
			e.CellData.Value = Temp

		End If


	End Sub


#End Region


End Module

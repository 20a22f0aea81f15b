Partial Public Class CBLCensus
#Region " Public Methods "
#Region " USCensus (Template) "
    ''' <summary>
    ''' Columns whose names differ from the USCensusDetails field the parameter fills write them
    ''' from (field, column).
    ''' </summary>
    Private Shared ReadOnly USCensusColumnAliases(,) As String = { _
        {"Age", "Ages"}, {"Agricultural", "Agriculture"}, {"DisailityChk", "Disabled"}, _
        {"FemaleSlaves_Over45", "FemaleSlaves_45"}, {"FemaleSlaves_Under14", "FemaleSlaves_14"}, _
        {"Females_Under1016", "Females_1016"}, {"Females_Under1626", "Females_1626"}, {"Females_Under2645", "Females_2645"}, _
        {"FreeColoredFemales_Under14", "FreeColoredFemales_14"}, {"FreeWhiteFemales_Over45", "FreeWhiteFemales_45"}, _
        {"FreeWhiteFemales_Under10", "FreeWhiteFemales_10"}, {"FreeWhiteMales_Over45", "FreeWhiteMales_45"}, _
        {"FreeWhiteMales_Under10", "FreeWhiteMales_10"}, {"Idiots_Epileptic", "Idiotik"}, _
        {"Males_Under1016", "Males_1016"}, {"Males_Under1626", "Males_1626"}, {"Males_Under2645", "Males_2645"}, _
        {"MonthDeath", "MonthOfDeath"}}

    ''' <summary>
    ''' Reads one US census entry by ID with the get-by-id query of the census's table, as
    ''' CensusUnLink pairs them (the all-census types keep their lines in the 1840 and 1900 tables,
    ''' as frm0000All links them), and returns it as Object: a USCensusDetails_E for the 1880/1885
    ''' agricultural and first manufacturing schedules, a USCensusDetails_F for the second
    ''' manufacturing schedules, else a USCensusDetails. Each field takes the column of its name (or
    ''' of its alias above); a null or absent column leaves 0/False, "" or GetDefDate. The table
    ''' follows from CensusType, so CountryType is not read. An ID with no entry throws at Rows(0).
    ''' </summary>
    Public Function USCensusGet(ByVal CensusType As CBLDoc.DocTypeEnum, ByVal ID As Integer, ByVal CountryType As Integer, ByVal daClooz As COLEDBDataAccess) As Object
        Dim strSQL As String
        ' Held as ValueType, not Object: VB copies a boxed structure read from an Object, and SetValue would fill the copy.
        Dim details As ValueType = New USCensusDetails
        Select Case CensusType
            Case CBLDoc.DocTypeEnum.dtUS1830Census, CBLDoc.DocTypeEnum.dtUS1840Census, CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold
                strSQL = PFL_US_CENSUS_GET_BY_ID_A
            Case CBLDoc.DocTypeEnum.dtUS1850ManCensus, CBLDoc.DocTypeEnum.dtUS1850MortCensus, CBLDoc.DocTypeEnum.dtUS1860AgCensus, _
                CBLDoc.DocTypeEnum.dtUS1870AgCensus, CBLDoc.DocTypeEnum.dtUS1870Census, CBLDoc.DocTypeEnum.dtUS1870ManCensus, _
                CBLDoc.DocTypeEnum.dtUS1870MortCensus, CBLDoc.DocTypeEnum.dtUS1850AgCensus, CBLDoc.DocTypeEnum.dtUS1860ManCensus, _
                CBLDoc.DocTypeEnum.dtUS1860MortCensus
                strSQL = PFL_US_CENSUS_GET_BY_ID_B
            Case CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1880MortCensus, CBLDoc.DocTypeEnum.dtUS1890Census, _
                CBLDoc.DocTypeEnum.dtUS1900Census, CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, _
                CBLDoc.DocTypeEnum.dtUS1930Census, CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1885MortCensus, _
                CBLDoc.DocTypeEnum.dtUS1940Census, CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                strSQL = PFL_US_CENSUS_GET_BY_ID_C
            Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus
                strSQL = PFL_US_CENSUS_GET_BY_ID_D
            Case CBLDoc.DocTypeEnum.dtUS1880AgCensus, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, _
                CBLDoc.DocTypeEnum.dtUS1885AgCensus
                strSQL = PFL_US_CENSUS_GET_BY_ID_E
                details = New USCensusDetails_E
            Case CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2
                strSQL = PFL_US_CENSUS_GET_BY_ID_F
                details = New USCensusDetails_F
            Case Else
                strSQL = PFL_US_CENSUS_GET_BY_ID
        End Select

        daClooz.mcomCommand.Parameters.Clear()
        Dim parms As New ArrayList
        parms.Add(New OleDb.OleDbParameter(FieldNameToParamName("ID"), ID))
        Dim dsCensus As DataSet = CType(daClooz.SPExecute(strSQL, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, parms), DataSet)
        Dim row As DataRow = dsCensus.Tables(0).Rows(0)

        For Each fld As Reflection.FieldInfo In details.GetType().GetFields()
            Dim column As String = fld.Name
            If Not row.Table.Columns.Contains(column) Then
                For i As Integer = 0 To USCensusColumnAliases.GetUpperBound(0)
                    If USCensusColumnAliases(i, 0) = fld.Name Then column = USCensusColumnAliases(i, 1)
                Next
            End If
            If row.Table.Columns.Contains(column) AndAlso Not IsDBNull(row(column)) Then
                fld.SetValue(details, CTypeDynamic(row(column), fld.FieldType))
            ElseIf fld.FieldType Is GetType(String) Then
                fld.SetValue(details, "")
            ElseIf fld.FieldType Is GetType(Date) Then
                fld.SetValue(details, GetDefDate())
            End If
        Next
        Return details
    End Function
#End Region
#End Region
End Class

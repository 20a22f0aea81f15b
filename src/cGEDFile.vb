Imports System.Text
Imports System.Globalization

''' <summary>
''' A GEDCOM file being written: the header, then the individual, family, source, repository and
''' multimedia records in that order, then the trailer. print gives the whole file's text.
''' </summary>
Public Class cGEDFile

    Public Property HeaderRecord As New cGedcomHeaderRecord
    Public Property IndiRecords As New List(Of cGedcomIndividualRecord)
    Public Property FamRecords As New List(Of cGedcomFamRecord)
    Public Property SourRecords As New List(Of cGedcomSourceRecord)
    Public Property RepoRecords As New List(Of cGedcomRepositoryRecord)
    Public Property ObjeRecords As New List(Of cGedcomMultimediaRecord)

    Public Sub New()
    End Sub

    ' A record left as Nothing by its builder (an item not included) adds nothing.
    Public Sub AddIndiRecord(ByVal pRecord As cGedcomIndividualRecord)
        If pRecord IsNot Nothing Then IndiRecords.Add(pRecord)
    End Sub

    Public Sub AddFamRecord(ByVal pRecord As cGedcomFamRecord)
        If pRecord IsNot Nothing Then FamRecords.Add(pRecord)
    End Sub

    Public Sub AddSourRecord(ByVal pRecord As cGedcomSourceRecord)
        If pRecord IsNot Nothing Then SourRecords.Add(pRecord)
    End Sub

    Public Sub AddRepoRecord(ByVal pRecord As cGedcomRepositoryRecord)
        If pRecord IsNot Nothing Then RepoRecords.Add(pRecord)
    End Sub

    Public Sub AddObjeRecord(ByVal pRecord As cGedcomMultimediaRecord)
        If pRecord IsNot Nothing Then ObjeRecords.Add(pRecord)
    End Sub

    Public Function print() As StringBuilder
        Dim sb As New StringBuilder

        sb.Append(HeaderRecord.Print)
        For Each rec As cGedcomIndividualRecord In IndiRecords
            sb.Append(rec.Print)
        Next
        For Each rec As cGedcomFamRecord In FamRecords
            sb.Append(rec.Print)
        Next
        For Each rec As cGedcomSourceRecord In SourRecords
            sb.Append(rec.Print)
        Next
        For Each rec As cGedcomRepositoryRecord In RepoRecords
            sb.Append(rec.Print)
        Next
        For Each rec As cGedcomMultimediaRecord In ObjeRecords
            sb.Append(rec.Print)
        Next
        sb.AppendLine("0 TRLR")
        Return sb
    End Function

End Class

''' <summary>
''' The HEAD record, and the submitter record it points to: this program as the source, the file
''' name, today's date, GEDCOM 5.5 lineage-linked, UTF-8 (the writer's encoding).
''' </summary>
Public Class cGedcomHeaderRecord
    Inherits cGEDObject

    Public Property Filename As String = ""
    Public Property Submitter As String = ""

    Public Sub New()
        _level = 0
    End Sub

    Public Overrides Function Print() As StringBuilder
        Dim sb As New StringBuilder
        Dim now As DateTime = DateTime.Now
        Dim subm As String = Submitter
        If String.IsNullOrEmpty(subm) Then subm = MCommon.gstrUserName
        If String.IsNullOrEmpty(subm) Then subm = MGEDCommon.ProductName

        sb.AppendLine("0 HEAD")
        sb.AppendLine("1 SOUR " & MGEDCommon.ProductName)
        sb.AppendLine("2 VERS " & MGEDCommon.ProductVersion)
        sb.AppendLine("2 NAME " & MGEDCommon.ProductName)
        sb.AppendLine("2 CORP " & MGEDCommon.BusinessName)
        sb.AppendLine("1 DEST " & MGEDCommon.DefaultDest)
        sb.AppendLine("1 DATE " & now.ToString("d MMM yyyy", CultureInfo.InvariantCulture).ToUpperInvariant)
        sb.AppendLine("2 TIME " & now.ToString("HH:mm:ss", CultureInfo.InvariantCulture))
        sb.AppendLine("1 SUBM @U1@")
        sb.Append(_printLabelValue(1, "FILE", Filename))
        sb.AppendLine("1 GEDC")
        sb.AppendLine("2 VERS 5.5")
        sb.AppendLine("2 FORM LINEAGE-LINKED")
        sb.AppendLine("1 CHAR UTF-8")
        sb.AppendLine("0 @U1@ SUBM")
        sb.Append(_printLabelValue(1, "NAME", subm))
        sb.Append(MyBase.Print)
        Return sb
    End Function

End Class

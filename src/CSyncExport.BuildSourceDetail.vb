Imports System.io
Imports Clooz.CBLDoc
Imports Janus.Windows.GridEX
Imports Infralution.Controls
Imports System.Text
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Xml.Serialization
Imports System.xml
Imports Microsoft.VisualBasic

Partial Public Class CSyncExport


    Private Function BuildSourceDetail(ByVal primarypersons As List(Of EventPerson)) As String

        Dim llindex As Integer
        Dim lpers As EventPerson
        Dim lSource As New Text.StringBuilder("")

        llindex = 1
        'Attempt to avoid filling the usually long PersonName field
        'of the source if we can help it.

        'For certificates, leave the list blank to avoid repeating the individual names
        If _source.DocumentTypeID = DocTypeEnum.dtSourcesCertificate And _
            (Not String.IsNullOrEmpty(_source.CertificateNumber) Or Not String.IsNullOrEmpty(_source.PersonName)) Then
            ' This exits before Extra7 is read, so these certificates never get the extra details.
            Return ""
        End If

        Select Case _document.DocumentTypeID
            Case DocTypeEnum.dtDeathRecord, DocTypeEnum.dtBirthRecord
                ' With no persons nothing is written here, and the result is Extra7 alone.
                If primarypersons.Count > 1 Then
                    Return ""
                End If
                For Each lpers In primarypersons
                    lSource.Append(lpers.Given)
                    lSource.Append(" ")
                    lSource.Append(lpers.Surname)
                Next
            Case DocTypeEnum.dtMarriageRecord
                If primarypersons.Count > 2 Then
                    Return ""
                End If
                'Marriages allow multiple persons, but the GroomName and BrideName 
                'fields mean we currently can only output two for marriages.
                lSource.Append("Marriage of: ")
                For Each lpers In primarypersons
                    lSource.Append(lpers.Given)
                    lSource.Append(" ")
                    lSource.Append(lpers.Surname)

                    ' Only the first name gets " and " after it, so two persons give "Marriage of:
                    ' Ann Lee and Tom Roe". With one person there is no joiner, and with none only
                    ' the prefix is written.
                    If primarypersons.Count > 1 And llindex = 1 Then
                        lSource.Append(" and ")
                        llindex += 1
                    End If
                Next
            Case Else
                Return ""
        End Select
        If Not String.IsNullOrEmpty(_document.Extra7) Then
            ' The separator is only added when a name precedes it, so there is no leading ", ".
            If lSource.Length > 0 Then
                lSource.Append(", ")

            End If
            lSource.Append(_document.Extra7)
        End If

        Return lSource.ToString()
    End Function
End Class

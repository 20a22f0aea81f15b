''' <summary>
''' Writes every table of a DataSet to the debug output as fixed-width text. For each table it
''' writes one header line of column captions, then one line per row. Every header and cell is cut
''' to ColWidth characters and then padded to that width, so the columns line up.
''' </summary>
Module MDebug

    Sub DataSetPrint(ByVal DataSet As DataSet, Optional ByVal ColWidth As Integer = 15)
        Dim DataColumn As DataColumn
        Dim DataRow As DataRow
        Dim DataTable As DataTable
        Dim s As String = ""
        Dim c As String = ""
        Dim col As String
        Dim value As Object
        Dim idx As String
        Dim d As String
        ' The buffers s and c build one line each and are cleared after every write, so no line
        ' carries text into the next.
        For Each DataTable In DataSet.Tables
            For Each DataColumn In DataTable.Columns
                col = DataColumn.Caption.ToString
                ' With the default ColWidth of 15, a 17-character caption keeps only its first 15
                ' characters, and a 4-character caption is padded with 11 spaces.
                col = Microsoft.VisualBasic.Left(col, ColWidth)
                s += col.PadRight(ColWidth)
            Next
            System.Diagnostics.Debug.WriteLine(s)
            s = ""
            For Each DataRow In DataTable.Rows
                For Each DataColumn In DataTable.Columns
                    idx = DataColumn.Caption.ToString
                    ' A DBNull cell becomes an empty string, so it prints as a blank field.
                    value = IIf(IsDBNull(DataRow(idx)), "", DataRow(idx))
                    If Not IsDBNull(value) Then
                        Try
                            ' A byte array prints as "Byte()" and is not converted to text. Any
                            ' value that CStr cannot convert prints as "Not String".
                            If value.GetType.FullName.ToString = "System.Byte[]" Then
                                d = "Byte()"
                            Else
                                d = CStr(value)
                            End If
                        Catch ex As Exception
                            d = "Not String"
                        End Try
                    Else
                        d = "NULL"
                    End If
                    d = Microsoft.VisualBasic.Left(d, ColWidth)
                    c += d.PadRight(ColWidth)
                Next
                System.Diagnostics.Debug.WriteLine(c)
                c = ""
            Next
        Next
    End Sub

End Module

' Stand-in for C1.Win.C1DynamicHelp (ComponentOne's help panel on frmMain). Own code written from the callers:
' ShowExternalHelp hands the help file named in HelpSource to the system's opener as MCommon.DisplayImage does,
' or says that it is missing.
Imports System.Windows.Forms

Namespace Global.C1.Win.C1DynamicHelp

    Public Enum HelpTab
        Contents
    End Enum

    ''' <summary>A help topic of a control; the designers only pass Nothing.</summary>
    Public Class MapItem
    End Class

    Public Class C1DynamicHelp
        Inherits UserControl

        ''' <summary>Path of the help file.</summary>
        Public Property HelpSource As String

        ''' <summary>Topics per control are not kept: the help file has no viewer of its own here.</summary>
        Public Sub SetHelpTopic(ByVal component As Object, ByVal topic As MapItem)
        End Sub

        Public Sub ShowExternalHelp(ByVal tab As HelpTab)
            Dim file = If(HelpSource, "").Replace("\"c, IO.Path.DirectorySeparatorChar)
            If Not IO.File.Exists(file) Then
                MessageBox.Show("The help file " & file & " is missing.", "Help", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Try
                Global.Clooz.MCommon.DisplayImage(file)
            Catch ex As Exception
                MessageBox.Show("The help file " & file & " could not be opened: " & ex.Message, "Help", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End Sub
    End Class

End Namespace

' Handles clicks on the fifth through tenth recent-file menu entries. Each handler first saves the
' layout for the current view type held in MCommon.genmViewType. It then passes its own menu
' caption to SelectDatabase with the OpenExisting action and no file interface type. The caption
' text is therefore the only thing that tells the handlers apart, so whatever fills those captions
' decides what gets opened. Any exception from either step is caught and shown in a critical
' message box, and it is not rethrown.
Option Strict On
Option Explicit On

Imports Janus.Windows.UI.CommandBars
Imports Clooz.DataAccess

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Private Event Handlers"

    Private Sub mnuMRU5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMRU5.Click
        Try
            ' Saving comes before SelectDatabase, so the layout for the current view is stored
            ' before another database is selected.
            SaveLayout(MCommon.genmViewType)

            ' The first argument is an empty string, and the menu item's Text is the value that
            ' identifies the entry to open.
            SelectDatabase("", mnuMRU5.Text, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)
        Catch ex As Exception
            ' The source line joins the throwing method's declaring type name and the method name,
            ' giving text such as "Type.Method".
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
           "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
           "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' This handler works the same way as the one for entry five, but it reads the caption of
    ''' mnuMRU6.
    ''' </summary>
    Private Sub mnuMRU6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMRU6.Click
        Try
            SaveLayout(MCommon.genmViewType)

            SelectDatabase("", mnuMRU6.Text, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
           "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
           "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Entry seven follows the same save-then-open order, using the mnuMRU7 caption.
    ''' </summary>
    Private Sub mnuMRU7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMRU7.Click
        Try
            SaveLayout(MCommon.genmViewType)

            SelectDatabase("", mnuMRU7.Text, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
           "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
           "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Entry eight follows the same save-then-open order, using the mnuMRU8 caption.
    ''' </summary>
    Private Sub mnuMRU8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMRU8.Click
        Try
            SaveLayout(MCommon.genmViewType)

            SelectDatabase("", mnuMRU8.Text, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
           "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
           "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Entry nine follows the same save-then-open order, using the mnuMRU9 caption.
    ''' </summary>
    Private Sub mnuMRU9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMRU9.Click
        Try
            SaveLayout(MCommon.genmViewType)

            SelectDatabase("", mnuMRU9.Text, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
           "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
           "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Entry ten is the last handler in this part of the class and follows the same pattern.
    ''' </summary>
    Private Sub mnuMRU10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMRU10.Click
        Try
            SaveLayout(MCommon.genmViewType)

            ' An empty caption on mnuMRU10 is still passed through unchanged, because nothing here
            ' checks the text.
            SelectDatabase("", mnuMRU10.Text, frmSelectOpenAction.OpenActionEnum.OpenExisting, eFileInterfaceType.None)
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbNewLine & _
           "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbNewLine & _
           "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

#End Region

End Class

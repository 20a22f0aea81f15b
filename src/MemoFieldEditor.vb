Imports System.ComponentModel
Imports System.Windows.Forms.Design
Imports System.Drawing.Design

Public Class MemoFieldEditor
    Inherits UITypeEditor
    ''' <summary>
    ''' Modal makes the property grid show an ellipsis button that calls EditValue.
    ''' </summary>
    Public Overrides Function GetEditStyle(ByVal context As ITypeDescriptorContext) As UITypeEditorEditStyle
        'This should work if we're to write the descriptive text in a value
        'as opposed to a link to an object
        Return UITypeEditorEditStyle.Modal
    End Function

    Public Overrides Function EditValue(ByVal context As ITypeDescriptorContext, ByVal provider As IServiceProvider, ByVal value As Object) As Object
        Dim editorService As IWindowsFormsEditorService 'variable to show windows-based and class-based GUIs

        ' provider must not be Nothing, or this call throws.
        editorService = CType(provider.GetService(GetType(IWindowsFormsEditorService)), IWindowsFormsEditorService) 'OBTAIN EDITOR
        MessageBox.Show("EDIT BOX HERE")

        ' Returning the incoming value leaves the property unchanged after the message box
        ' closes.
        Return value
    End Function 'EditValue
End Class 'MemoFieldEditor

' Stand-in for the Janus tab control (namespace Janus.Windows.UI.Tab), which no package source here serves: UITab on
' the Windows Forms TabControl and UITabPage on TabPage, with only the members the program uses. A page hidden with
' TabVisible = False leaves the tab strip and comes back at its place when shown again.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Janus.Windows.UI.Tab

    Public Enum TabVisualStyle
        VS2003 = 0
        Office2003 = 1
        VS2005 = 2
        MicrosoftOffice2003 = 3
    End Enum

    Public Enum TabStripAlignment
        Top = 0
        Left = 1
        Right = 2
        Bottom = 3
    End Enum

    Public Enum TabDisplay
        ImageAndText = 0
        Text = 1
        Image = 2
    End Enum

    Public Class TabFormatStyle
        Public Property BackColor As Color = Color.Empty
        Public Property BackColorGradient As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
    End Class

    Public Class TabStateStyles
        Public ReadOnly Property FormatStyle As New TabFormatStyle
        Public ReadOnly Property SelectedFormatStyle As New TabFormatStyle
    End Class

    Public Class TabEventArgs
        Inherits EventArgs

        Public Sub New(ByVal page As UITabPage)
            Me.Page = page
        End Sub

        Public ReadOnly Property Page As UITabPage
    End Class

    Public Class TabCancelEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal page As UITabPage)
            Me.Page = page
        End Sub

        Public ReadOnly Property Page As UITabPage
    End Class

    Public Class UITabPageCollection
        Private ReadOnly mPages As TabControl.TabPageCollection

        Friend Sub New(ByVal pages As TabControl.TabPageCollection)
            mPages = pages
        End Sub

        ''' <summary>Adds the pages not yet on the tab control (designers add them to Controls too).</summary>
        Public Sub AddRange(ByVal pages As UITabPage())
            For Each p As UITabPage In pages
                If Not mPages.Contains(p) Then mPages.Add(p)
            Next
        End Sub
    End Class

    Public Class UITab
        Inherits TabControl
        Implements ISupportInitialize

        Private mAlign As TabStripAlignment = TabStripAlignment.Top

        Public Event SelectedTabChanged As EventHandler(Of TabEventArgs)
        Public Event ChangingSelectedTab As EventHandler(Of TabCancelEventArgs)

        Public Sub New()
            TabPages = New UITabPageCollection(MyBase.TabPages)
        End Sub

        Public Shadows ReadOnly Property TabPages As UITabPageCollection
        ''' <summary>
        ''' The style objects, VisualStyle and TabDisplay are only kept: nothing in this stub draws
        ''' with them, so the tabs look like those of a plain Windows Forms TabControl, whereas
        ''' Janus paints its tabs by these settings.
        ''' </summary>
        Public ReadOnly Property TabStripFormatStyle As New TabFormatStyle
        Public ReadOnly Property PanelFormatStyle As New TabFormatStyle
        Public ReadOnly Property TabsStateStyles As New TabStateStyles
        Public Property VisualStyle As TabVisualStyle = TabVisualStyle.VS2003
        Public Property TabDisplay As TabDisplay = Janus.Windows.UI.Tab.TabDisplay.ImageAndText

        Public Property TabStripAlignment As TabStripAlignment
            Get
                Return mAlign
            End Get
            Set(ByVal value As TabStripAlignment)
                mAlign = value
                Alignment = CType(Choose(value + 1, TabAlignment.Top, TabAlignment.Left, TabAlignment.Right, TabAlignment.Bottom), TabAlignment)
                If Alignment = TabAlignment.Left OrElse Alignment = TabAlignment.Right Then Multiline = True
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>A control put straight on the tab (no page) shows on a page of its own: a TabControl takes pages only.</summary>
        Protected Overrides Function CreateControlsInstance() As Control.ControlCollection
            Return New UITabControls(Me)
        End Function

        Private Class UITabControls
            Inherits TabControl.ControlCollection

            Public Sub New(ByVal owner As UITab)
                MyBase.New(owner)
            End Sub

            Public Overrides Sub Add(ByVal value As Control)
                If value Is Nothing OrElse TypeOf value Is TabPage Then
                    MyBase.Add(value)
                    Return
                End If
                Dim page As New UITabPage
                page.Controls.Add(value)
                MyBase.Add(page)
            End Sub
        End Class

        Protected Overrides Sub OnSelecting(ByVal e As TabControlCancelEventArgs)
            MyBase.OnSelecting(e)
            Dim a As New TabCancelEventArgs(TryCast(e.TabPage, UITabPage))
            RaiseEvent ChangingSelectedTab(Me, a)
            If a.Cancel Then e.Cancel = True
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedTabChanged(Me, New TabEventArgs(TryCast(SelectedTab, UITabPage)))
        End Sub
    End Class

    Public Class UITabPage
        Inherits TabPage

        Private mOwner As TabControl, mIndex As Integer

        Public Property Key As String = ""
        Public ReadOnly Property PanelFormatStyle As New TabFormatStyle

        ''' <summary>True when this is the shown page of its tab control.</summary>
        Public ReadOnly Property Selected As Boolean
            Get
                Dim t As TabControl = TryCast(Parent, TabControl)
                Return t IsNot Nothing AndAlso t.SelectedTab Is Me
            End Get
        End Property

        Public Property TabVisible As Boolean
            Get
                Return mOwner Is Nothing OrElse Parent IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value = TabVisible Then Return
                If value Then
                    mOwner.TabPages.Insert(Math.Min(mIndex, mOwner.TabPages.Count), Me)
                Else
                    mOwner = TryCast(Parent, TabControl)
                    If mOwner Is Nothing Then Return
                    mIndex = mOwner.TabPages.IndexOf(Me)
                    mOwner.TabPages.Remove(Me)
                End If
            End Set
        End Property
    End Class

End Namespace

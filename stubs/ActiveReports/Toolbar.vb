' Stand-in for the DataDynamics ActiveReports report engine: the viewer's toolbar, its tools
' (buttons) and the ToolClick arguments, written from how mFrmRptPrint edits Viewer1.Toolbar.

Namespace DataDynamics.ActiveReports.Toolbar

    Public Enum ButtonStyle
        PushButton
        Check
        Separator
    End Enum

    Public Class Button
        Public Property Caption As String = ""
        Public Property ToolTip As String = ""
        Public Property ImageIndex As Integer = -1
        Public Property ButtonStyle As ButtonStyle
        Public Property Id As Integer
    End Class

    Public Class ToolClickEventArgs
        Inherits EventArgs

        Public ReadOnly Tool As Button

        Friend Sub New(ByVal tool As Button)
            Me.Tool = tool
        End Sub
    End Class

    ''' <summary>The toolbar's tools, in order; Insert past the end appends.</summary>
    Public Class ToolsCollection
        Private ReadOnly mList As New List(Of Button)
        Friend Event Changed As EventHandler

        Public ReadOnly Property Count() As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Button
            Get
                Return mList(index)
            End Get
        End Property

        Public Sub RemoveAt(ByVal index As Integer)
            mList.RemoveAt(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub Insert(ByVal index As Integer, ByVal tool As Button)
            mList.Insert(Math.Min(index, mList.Count), tool)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Friend Sub Add(ByVal tool As Button)
            Insert(mList.Count, tool)
        End Sub
    End Class

    ''' <summary>
    ''' A ToolStrip showing Tools as buttons (and separators), followed by the page label "n / N".
    ''' </summary>
    Public Class Toolbar
        Inherits ToolStrip

        Private ReadOnly mTools As New ToolsCollection
        Friend ReadOnly PageLabel As New ToolStripLabel
        Friend Event ButtonClick(ByVal tool As Button)

        Friend Sub New()
            MyBase.New()
            AddHandler mTools.Changed, AddressOf subBuild
            GripStyle = ToolStripGripStyle.Hidden
        End Sub

        Public ReadOnly Property Tools() As ToolsCollection
            Get
                Return mTools
            End Get
        End Property

        Private Sub subBuild(ByVal sender As Object, ByVal e As EventArgs)
            Items.Clear()
            For i As Integer = 0 To mTools.Count - 1
                Dim tool As Button = mTools(i)
                If tool.ButtonStyle = ButtonStyle.Separator Then
                    Items.Add(New ToolStripSeparator)
                Else
                    ' Every tool that is not a separator becomes a text-only button, so ImageIndex
                    ' is never drawn, whereas the ActiveReports toolbar uses it to pick the tool's
                    ' icon from the toolbar's image list.
                    Dim item As New ToolStripButton(tool.Caption) With {.ToolTipText = tool.ToolTip}
                    AddHandler item.Click, Sub() RaiseEvent ButtonClick(tool)
                    Items.Add(item)
                End If
            Next
            Items.Add(PageLabel)
        End Sub
    End Class

End Namespace

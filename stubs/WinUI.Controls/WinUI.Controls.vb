' Plain stand-in for the WinUI.Controls tab and travel-button library, which can't be had here.
' It keeps only what SolroRex calls: a tab control whose tabs each hold a borderless form, and a
' tool strip item hosting back and forward buttons with a drop-down of recent pages.
Namespace WinUI.Controls

    ''' <summary>
    ''' A tab control whose pages each show one form. The selected tab is painted in BackHighColor.
    ''' </summary>
    Public Class TabControl
        Inherits System.Windows.Forms.TabControl

        Private ReadOnly _pages As TabPageCollection
        Private _backHighColor As Color = SystemColors.Highlight

        Public Sub New()
            _pages = New TabPageCollection(Me)
            ImageList = New ImageList()
            DrawMode = TabDrawMode.OwnerDrawFixed
        End Sub

        Public Shadows ReadOnly Property TabPages As TabPageCollection
            Get
                Return _pages
            End Get
        End Property

        ''' <summary>The form shown in the selected tab, or Nothing with no tab.</summary>
        Public ReadOnly Property SelectedForm As Form
            Get
                Dim page = TryCast(SelectedTab, TabPage)
                Return If(page Is Nothing, Nothing, page.Form)
            End Get
        End Property

        Public Property BackHighColor As Color
            Get
                Return _backHighColor
            End Get
            Set(value As Color)
                _backHighColor = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            Dim page = MyBase.TabPages(e.Index)
            Dim selected = (e.Index = SelectedIndex)
            Using back As New SolidBrush(If(selected, _backHighColor, SystemColors.Control))
                e.Graphics.FillRectangle(back, e.Bounds)
            End Using
            Dim textLeft = e.Bounds.Left + 2
            If page.ImageIndex >= 0 AndAlso page.ImageIndex < ImageList.Images.Count Then
                e.Graphics.DrawImage(ImageList.Images(page.ImageIndex), textLeft, e.Bounds.Top + (e.Bounds.Height - 16) \ 2, 16, 16)
                textLeft += 18
            End If
            TextRenderer.DrawText(e.Graphics, page.Text, Font, New Point(textLeft, e.Bounds.Top + 3), ForeColor)
        End Sub

        Public Class TabPageCollection
            Private ReadOnly _owner As TabControl

            Friend Sub New(owner As TabControl)
                _owner = owner
            End Sub

            ''' <summary>Shows the form in a new tab, selects it and runs the form's Load.</summary>
            Public Function Add(form As Form) As TabPage
                Dim page As New TabPage(form)
                _owner.Controls.Add(page)
                _owner.SelectedTab = page
                form.Show()
                Return page
            End Function

            ''' <summary>The tab that shows the form.</summary>
            Default Public ReadOnly Property Item(form As Form) As TabPage
                Get
                    For Each page As System.Windows.Forms.TabPage In _owner.Controls
                        Dim tab = TryCast(page, TabPage)
                        If tab IsNot Nothing AndAlso tab.Form Is form Then Return tab
                    Next
                    Return Nothing
                End Get
            End Property
        End Class
    End Class

    ''' <summary>
    ''' A tab page holding a form shown borderless and docked; its caption follows the form's Text.
    ''' </summary>
    Public Class TabPage
        Inherits System.Windows.Forms.TabPage

        Private _icon As Icon

        Public Sub New(form As Form)
            Me.Form = form
            form.TopLevel = False
            form.FormBorderStyle = FormBorderStyle.None
            form.Dock = DockStyle.Fill
            Controls.Add(form)
            Text = form.Text
            AddHandler form.TextChanged, Sub() Text = form.Text
        End Sub

        Public ReadOnly Property Form As Form

        Public Property Icon As Icon
            Get
                Return _icon
            End Get
            Set(value As Icon)
                _icon = value
                Dim owner = TryCast(Parent, TabControl)
                If owner Is Nothing OrElse value Is Nothing Then Return
                owner.ImageList.Images.Add(value)
                ImageIndex = owner.ImageList.Images.Count - 1
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A tool strip item hosting the back and forward buttons.
    ''' </summary>
    Public Class ToolStripTravelButton
        Inherits ToolStripControlHost

        Public Sub New()
            MyBase.New(New TravelButtonControl())
            AutoSize = False
            Size = Control.Size
        End Sub

        Public ReadOnly Property ButtonControl As TravelButtonControl
            Get
                Return DirectCast(Control, TravelButtonControl)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Back and forward buttons and an arrow that shows DropDownMenu below them.
    ''' </summary>
    Public Class TravelButtonControl
        Inherits UserControl

        Private ReadOnly _back As New Button With {.Text = "<", .Width = 30, .Dock = DockStyle.Left, .Enabled = False}
        Private ReadOnly _forward As New Button With {.Text = ">", .Width = 30, .Dock = DockStyle.Left, .Enabled = False}
        Private ReadOnly _arrow As New Button With {.Text = "v", .Width = 18, .Dock = DockStyle.Left}
        Private ReadOnly _tips As New ToolTip()

        Public Event BackClick As EventHandler
        Public Event ForwardClick As EventHandler

        Public Sub New()
            Size = New Size(78, 24)
            Controls.AddRange(New Control() {_arrow, _forward, _back})
            AddHandler _back.Click, Sub(s, e) RaiseEvent BackClick(Me, e)
            AddHandler _forward.Click, Sub(s, e) RaiseEvent ForwardClick(Me, e)
            AddHandler _arrow.Click, Sub() If DropDownMenu IsNot Nothing Then DropDownMenu.Show(Me, New Point(0, Height))
        End Sub

        Public Property DropDownMenu As ContextMenuStrip

        Public Property BackEnabled As Boolean
            Get
                Return _back.Enabled
            End Get
            Set(value As Boolean)
                _back.Enabled = value
            End Set
        End Property

        Public Property ForwardEnabled As Boolean
            Get
                Return _forward.Enabled
            End Get
            Set(value As Boolean)
                _forward.Enabled = value
            End Set
        End Property

        Public Property BackToolTip As String
            Get
                Return _tips.GetToolTip(_back)
            End Get
            Set(value As String)
                _tips.SetToolTip(_back, value)
            End Set
        End Property

        Public Property ForwardToolTip As String
            Get
                Return _tips.GetToolTip(_forward)
            End Get
            Set(value As String)
                _tips.SetToolTip(_forward, value)
            End Set
        End Property
    End Class
End Namespace

' Stand-in for DevExpress.XtraBars (BarManager, its bars and bar items), as the main program (001)
' uses it. Once the form is set up (EndInit, else the form's HandleCreated), BarManager makes real
' strips from its bars: the MainMenu bar a MenuStrip, the StatusBar bar a StatusStrip, the others
' ToolStrips, each filled from the bar's LinksPersistInfo (in order, a separator before a begin-group
' link). They sit in the form's BarDockControls (top, bottom, left, right, in the order added): Top
' bars in rows by DockRow, then DockCol and Offset; Bottom bars at the bottom. Every link is a strip
' item that follows its BarItem (Caption, Enabled, Hint, ImageIndex from Images; missing art shows
' nothing). BarEditItem hosts an editor made by its repository item (CreateEditor) and its EditValue
' is the editor's value (read and set late-bound: EditValue, EditValueChanged). ItemShortcut keys work
' on the form. GetController().PaintStyleName switches the strips' renderer for all bar managers.
Imports System.Linq
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
    End Enum

    Public Enum BarCanDockStyle
        All
        Bottom
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionGlyph
    End Enum

    <Flags()> Public Enum BarLinkUserDefines
        None = 0
        PaintStyle = 1
        Width = 2
    End Enum

    Public Enum BarStaticItemSize
        Content
        None
        Spring
    End Enum

    Friend Enum LinkPlace
        Menu
        Tool
        Status
    End Enum

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem
        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub
    End Class

    Public Class BarShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New(ByVal key As Keys)
            Me.Key = key
        End Sub
    End Class

    Public Class BarManagerCategory
        Public Property Name As String
        Public Property Guid As Guid
        Public Sub New(ByVal name As String, ByVal guid As Guid)
            Me.Name = name : Me.Guid = guid
        End Sub
    End Class

    ' One link of an item on a bar or in a sub-menu.
    Public Class LinkPersistInfo
        Public ReadOnly Item As BarItem
        Public ReadOnly BeginGroup As Boolean
        Public ReadOnly UserDefines As BarLinkUserDefines
        Public ReadOnly PaintStyle As BarItemPaintStyle
        Public ReadOnly Width As Integer

        Public Sub New(ByVal item As BarItem, Optional ByVal beginGroup As Boolean = False)
            Me.Item = item : Me.BeginGroup = beginGroup
        End Sub

        Public Sub New(ByVal userDefines As BarLinkUserDefines, ByVal item As BarItem, ByVal paintStyle As BarItemPaintStyle)
            Me.New(item)
            Me.UserDefines = userDefines : Me.PaintStyle = paintStyle
        End Sub

        ' caption, flag1 and flag2 are kept by the designer's call only (always "", True, True here).
        Public Sub New(ByVal userDefines As BarLinkUserDefines, ByVal item As BarItem, ByVal caption As String, ByVal beginGroup As Boolean,
                       ByVal flag1 As Boolean, ByVal flag2 As Boolean, ByVal width As Integer,
                       Optional ByVal image As Image = Nothing, Optional ByVal paintStyle As BarItemPaintStyle = BarItemPaintStyle.Standard)
            Me.New(userDefines, item, paintStyle)
            Me.BeginGroup = beginGroup : Me.Width = width
        End Sub
    End Class

    ''' <summary>
    ''' Only DrawDragBorder, DrawSizeGrip, MultiLine and UseWholeRow change a strip in this stub;
    ''' AllowQuickCustomization and RotateWhenVertical are stored and ignored, whereas DevExpress
    ''' uses them for the bar's quick customization button and for turning captions on vertically
    ''' docked bars.
    ''' </summary>
    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property DrawSizeGrip As Boolean
        Public Property MultiLine As Boolean
        Public Property RotateWhenVertical As Boolean = True
        Public Property UseWholeRow As Boolean
    End Class

    Public Class Bar
        Public Property BarName As String
        Public Property Text As String
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property Offset As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property CanDockStyle As BarCanDockStyle
        Public Property FloatLocation As Point
        Public Property FloatSize As Size
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
        Friend Strip As ToolStrip
    End Class

    ' The area of the form a side's bars sit in; it sizes itself to them.
    Public Class BarDockControl
        Inherits Control
        Friend Manager As BarManager

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            ' Left and right dock controls stay zero wide in this stub because no bar is ever put
            ' in them, unlike DevExpress, which sizes them to the bars docked on those sides.
            If Dock = DockStyle.Left OrElse Dock = DockStyle.Right Then Width = 0 : Return
            If Manager Is Nothing Then Height = 0 : Return
            Dim bars = Manager.Bars.Where(Function(b) b.Strip IsNot Nothing AndAlso b.Strip.Parent Is Me) _
                                   .OrderBy(Function(b) b.DockRow).ThenBy(Function(b) b.DockCol).ToList()
            Dim y = 0, i = 0
            Do While i < bars.Count
                Dim first = i, x = 0, h = 0
                Do While i < bars.Count AndAlso bars(i).DockRow = bars(first).DockRow
                    Dim b = bars(i), s = b.Strip
                    Dim w = s.PreferredSize.Width
                    ' at its offset, pulled left to fit the row, never over the bar before it
                    x = Math.Max(x, Math.Min(b.Offset, Width - w))
                    w = If(b.OptionsBar.UseWholeRow, Width - x, Math.Min(w, Width - x))
                    Dim sh = If(s.LayoutStyle = ToolStripLayoutStyle.Flow, s.GetPreferredSize(New Size(w, 0)), s.PreferredSize).Height
                    s.SetBounds(x, y, Math.Max(w, 0), sh)
                    x += w : h = Math.Max(h, sh) : i += 1
                Loop
                For j = first To i - 1
                    bars(j).Strip.Height = h
                Next
                y += h
            Loop
            If Height <> y Then Height = y
        End Sub
    End Class

    Public MustInherit Class BarItem
        Private _caption, _hint As String
        Private _enabled As Boolean = True
        Private _imageIndex As Integer = -1
        Friend Manager As BarManager
        Friend ReadOnly Links As New List(Of ToolStripItem)

        Public Property Name As String
        Public Property Description As String
        Public Property Id As Integer
        Public Property CategoryGuid As Guid
        Public Property PaintStyle As BarItemPaintStyle
        Public Property ItemShortcut As BarShortcut
        Public Event ItemClick As ItemClickEventHandler

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value : Refresh()
            End Set
        End Property

        Public Property Hint As String
            Get
                Return _hint
            End Get
            Set(ByVal value As String)
                _hint = value : Refresh()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                _enabled = value : Refresh()
            End Set
        End Property

        Public Property ImageIndex As Integer
            Get
                Return _imageIndex
            End Get
            Set(ByVal value As Integer)
                _imageIndex = value : Refresh()
            End Set
        End Property

        Friend Sub PerformClick()
            If Enabled Then RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        Friend Sub Refresh()
            For Each t In Links
                Show(t)
                ' a changed item may change its bar's size
                If t.Owner IsNot Nothing AndAlso t.Owner.Parent IsNot Nothing Then t.Owner.Parent.PerformLayout()
            Next
        End Sub

        ' Makes the strip item for one link; a link on a bar (not in a menu) keeps its paint style in Tag.
        Friend Function MakeLink(ByVal m As BarManager, ByVal l As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem
            Manager = m
            Dim t = CreateLink(l, place)
            t.Name = Name
            If place <> LinkPlace.Menu Then t.Tag = If((l.UserDefines And BarLinkUserDefines.PaintStyle) <> 0, l.PaintStyle, PaintStyle)
            Links.Add(t)
            Show(t)
            Return t
        End Function

        Friend MustOverride Function CreateLink(ByVal l As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem

        Protected Overridable Sub Show(ByVal t As ToolStripItem)
            t.Text = Caption
            t.ToolTipText = Hint
            t.Enabled = Enabled
            t.Image = Manager.GetImage(ImageIndex)
            If t.Tag IsNot Nothing Then
                Select Case CType(t.Tag, BarItemPaintStyle)
                    Case BarItemPaintStyle.Caption : t.DisplayStyle = ToolStripItemDisplayStyle.Text
                    Case BarItemPaintStyle.CaptionGlyph : t.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                    Case Else : t.DisplayStyle = If(t.Image Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.Image)
                End Select
            End If
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Friend Overrides Function CreateLink(ByVal l As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem
            Dim t As ToolStripItem
            If place = LinkPlace.Menu Then
                Dim mi As New ToolStripMenuItem()
                If ItemShortcut IsNot Nothing Then mi.ShortcutKeys = ItemShortcut.Key
                t = mi
            Else
                t = New ToolStripButton()
            End If
            AddHandler t.Click, Sub() PerformClick()
            Return t
        End Function
    End Class

    ' A menu of links: a menu item in menus, a drop-down button on toolbars.
    Public Class BarSubItem
        Inherits BarItem
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)

        Friend Overrides Function CreateLink(ByVal l As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem
            Dim d As ToolStripDropDownItem = If(place = LinkPlace.Tool, New ToolStripDropDownButton(), CType(New ToolStripMenuItem(), ToolStripDropDownItem))
            d.DropDown.Font = Manager.Form.Font
            Manager.AddLinks(d.DropDownItems, LinksPersistInfo, LinkPlace.Menu)
            Return d
        End Function
    End Class

    Public Class BarStaticItem
        Inherits BarItem
        Public Property AutoSize As BarStaticItemSize
        Public Property RightIndent As Integer
        Public Property Width As Integer
        Public Property TextAlignment As StringAlignment

        Friend Overrides Function CreateLink(ByVal l As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem
            Return If(place = LinkPlace.Status, New ToolStripStatusLabel(), New ToolStripLabel())
        End Function

        Protected Overrides Sub Show(ByVal t As ToolStripItem)
            MyBase.Show(t)
            t.TextAlign = If(TextAlignment = StringAlignment.Near, ContentAlignment.MiddleLeft,
                             If(TextAlignment = StringAlignment.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleCenter))
            t.Padding = New Padding(0, 0, RightIndent, 0)
            ' a fixed width widens to the whole caption (a status line is not cut or wrapped)
            t.AutoSize = AutoSize <> BarStaticItemSize.None
            If Not t.AutoSize Then t.Width = Math.Max(Width, TextRenderer.MeasureText(t.Text, t.Font).Width + t.Padding.Horizontal + 6)
            If TypeOf t Is ToolStripStatusLabel Then CType(t, ToolStripStatusLabel).Spring = AutoSize = BarStaticItemSize.Spring
        End Sub
    End Class

    ' Caption and editor side by side, hosted on a bar or in a menu.
    Friend Class EditPanel
        Inherits Panel
        Friend ReadOnly Label As New Label With {.AutoSize = True, .BackColor = Color.Transparent}
        Friend ReadOnly Editor As Control
        Friend ReadOnly ShowCaption As Boolean

        Sub New(ByVal editor As Control, ByVal width As Integer, ByVal showCaption As Boolean)
            Me.Editor = editor : Me.ShowCaption = showCaption
            If width > 0 Then editor.Width = width
            BackColor = Color.Transparent
            Controls.Add(Label) : Controls.Add(editor)
        End Sub

        Friend Sub Arrange(ByVal caption As String)
            Label.Text = caption : Label.Visible = ShowCaption
            ' one text line high on a bar (a radio group lays its items out in a row)
            If Editor.Height > Editor.Font.Height + 10 Then Editor.Height = Editor.Font.Height + 10
            Dim x = If(ShowCaption, Label.PreferredWidth + 3, 0)
            Dim h = Math.Max(Editor.Height, Label.PreferredHeight)
            Label.Location = New Point(0, (h - Label.PreferredHeight) \ 2)
            Editor.Location = New Point(x, (h - Editor.Height) \ 2)
            Size = New Size(x + Editor.Width, h)
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            Arrange(Label.Text)
        End Sub

        Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
            Return Size
        End Function
    End Class

    Public Class BarEditItem
        Inherits BarItem
        Private _value As Object
        Private _valueSet, _sync As Boolean
        Private ReadOnly _editors As New List(Of Object)
        Public Property Edit As RepositoryItem

        ' The value of the item's editors (all its links show the same value).
        Public Property EditValue As Object
            Get
                If _editors.Count > 0 Then Return _editors(0).EditValue
                Return _value
            End Get
            Set(ByVal value As Object)
                _value = value : _valueSet = True
                For Each ed In _editors
                    Push(ed, value)
                Next
            End Set
        End Property

        Private Sub Push(ByVal ed As Object, ByVal value As Object)
            _sync = True
            Try
                ed.EditValue = value
            Finally
                _sync = False
            End Try
        End Sub

        Private Sub EditorChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _sync Then Return
            For Each ed In _editors
                If ed IsNot sender Then Push(ed, sender.EditValue)
            Next
        End Sub

        Friend Overrides Function CreateLink(ByVal l As LinkPersistInfo, ByVal place As LinkPlace) As ToolStripItem
            If Edit Is Nothing Then Return New ToolStripLabel()
            Dim ed = Edit.CreateEditor()
            If _editors.Count > 0 Then
                Push(ed, _editors(0).EditValue)
            ElseIf _valueSet Then
                Push(ed, _value)
            End If
            Dim ev = ed.GetType().GetEvent("EditValueChanged")
            If ev IsNot Nothing Then ev.AddEventHandler(ed, New EventHandler(AddressOf EditorChanged))
            _editors.Add(ed)
            Dim ps = If((l.UserDefines And BarLinkUserDefines.PaintStyle) <> 0, l.PaintStyle, PaintStyle)
            Dim w = If((l.UserDefines And BarLinkUserDefines.Width) <> 0, l.Width, 0)
            Dim host As New ToolStripControlHost(New EditPanel(ed, w, place = LinkPlace.Menu OrElse ps <> BarItemPaintStyle.Standard))
            ' Mono's host disposes its control from the finalizer too, which throws once the form is gone.
            GC.SuppressFinalize(host)
            Return host
        End Function

        Protected Overrides Sub Show(ByVal t As ToolStripItem)
            Dim h = TryCast(t, ToolStripControlHost)
            If h Is Nothing Then MyBase.Show(t) : Return
            h.Enabled = Enabled
            h.ToolTipText = Hint
            Dim p = CType(h.Control, EditPanel)
            p.Arrange(Caption)
            h.Size = p.Size
        End Sub
    End Class

    ' The look of all bars: PaintStyleName picks the strips' renderer.
    Public Class BarController
        Private Shared _name As String = ""
        Friend Shared ReadOnly Managers As New List(Of BarManager)

        Public Property PaintStyleName As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
                Managers.RemoveAll(Function(m) m.Form.IsDisposed)
                For Each m In Managers
                    m.ApplyStyle()
                Next
            End Set
        End Property

        Friend Shared Function MakeRenderer() As ToolStripRenderer
            Select Case _name
                Case "WindowsXP" : Return New ToolStripSystemRenderer()
                Case "Office2000" : Return New ToolStripProfessionalRenderer(New BarColors(SystemColors.Control, SystemColors.Control)) With {.RoundedEdges = False}
                Case "OfficeXP" : Return New ToolStripProfessionalRenderer(New BarColors(SystemColors.ControlLightLight, SystemColors.ControlLight)) With {.RoundedEdges = False}
                Case "Office2003" : Return New ToolStripProfessionalRenderer(New BarColors(Color.FromArgb(227, 239, 255), Color.FromArgb(135, 173, 228)))
            End Select
            Return Nothing
        End Function
    End Class

    Friend Class BarColors
        Inherits ProfessionalColorTable
        Private ReadOnly _begin, _end As Color

        Sub New(ByVal b As Color, ByVal e As Color)
            _begin = b : _end = e
        End Sub

        Public Overrides ReadOnly Property ToolStripGradientBegin As Color
            Get
                Return _begin
            End Get
        End Property
        Public Overrides ReadOnly Property ToolStripGradientMiddle As Color
            Get
                Return Color.FromArgb((CInt(_begin.R) + _end.R) \ 2, (CInt(_begin.G) + _end.G) \ 2, (CInt(_begin.B) + _end.B) \ 2)
            End Get
        End Property
        Public Overrides ReadOnly Property ToolStripGradientEnd As Color
            Get
                Return _end
            End Get
        End Property
        Public Overrides ReadOnly Property MenuStripGradientBegin As Color
            Get
                Return _begin
            End Get
        End Property
        Public Overrides ReadOnly Property MenuStripGradientEnd As Color
            Get
                Return _end
            End Get
        End Property
        Public Overrides ReadOnly Property StatusStripGradientBegin As Color
            Get
                Return _begin
            End Get
        End Property
        Public Overrides ReadOnly Property StatusStripGradientEnd As Color
            Get
                Return _end
            End Get
        End Property
    End Class

    ''' <summary>
    ''' In this stub, bars become WinForms strips drawn by a ToolStripRenderer, and
    ''' AllowCustomization, AllowMoveBarOnToolbar and AllowQuickCustomization are only stored,
    ''' unlike DevExpress, which paints its own bar controls and lets the user customize them at run
    ''' time.
    ''' </summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Private Shared ReadOnly Controller As New BarController
        Private _form As Control
        Private _images As ImageList
        Private _initializing, _built As Boolean

        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property Categories As New List(Of BarManagerCategory)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer
        Public Property AllowCustomization As Boolean = True
        Public Property AllowMoveBarOnToolbar As Boolean = True
        Public Property AllowQuickCustomization As Boolean = True

        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(ByVal value As Control)
                _form = value
                If value Is Nothing Then Return
                AddHandler value.HandleCreated, Sub() Build()
                If value.IsHandleCreated Then Build()
            End Set
        End Property

        Public Property Images As ImageList
            Get
                Return _images
            End Get
            Set(ByVal value As ImageList)
                _images = value
                For Each it In Items
                    it.Refresh()
                Next
            End Set
        End Property

        Public Function GetController() As BarController
            Return Controller
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Build()
        End Sub

        Friend Function GetImage(ByVal index As Integer) As Image
            If _images Is Nothing OrElse index < 0 OrElse index >= _images.Images.Count Then Return Nothing
            Return _images.Images(index)
        End Function

        Friend Sub AddLinks(ByVal items As ToolStripItemCollection, ByVal links As List(Of LinkPersistInfo), ByVal place As LinkPlace)
            For Each l In links
                If l.BeginGroup AndAlso items.Count > 0 Then items.Add(New ToolStripSeparator())
                items.Add(l.Item.MakeLink(Me, l, place))
            Next
        End Sub

        ' Makes the strips of all bars, once, when the form and the bars are set up.
        Private Sub Build()
            ' Strips are made only once, so a bar, link or item added after this first build never
            ' gets a strip in this stub, unlike DevExpress, where links added at run time appear
            ' on their bars.
            If _initializing OrElse _built OrElse _form Is Nothing Then Return
            _built = True
            Do While DockControls.Count < 4
                DockControls.Add(New BarDockControl())
            Loop
            Dim sides = {DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right}
            For i = 0 To 3
                DockControls(i).Manager = Me
                DockControls(i).Dock = sides(i)
                If DockControls(i).Parent Is Nothing Then _form.Controls.Add(DockControls(i))
            Next
            For Each it In Items
                it.Manager = Me
            Next
            For Each b In Bars
                Dim place = If(b Is MainMenu, LinkPlace.Menu, If(b Is StatusBar, LinkPlace.Status, LinkPlace.Tool))
                Dim s As ToolStrip
                If place = LinkPlace.Menu Then
                    s = New MenuStrip()
                    If TypeOf _form Is Form AndAlso CType(_form, Form).MainMenuStrip Is Nothing Then CType(_form, Form).MainMenuStrip = CType(s, MenuStrip)
                ElseIf place = LinkPlace.Status Then
                    s = New StatusStrip() With {.SizingGrip = b.OptionsBar.DrawSizeGrip}
                Else
                    s = New ToolStrip() With {.GripStyle = If(b.OptionsBar.DrawDragBorder, ToolStripGripStyle.Visible, ToolStripGripStyle.Hidden)}
                    If _images IsNot Nothing Then s.ImageScalingSize = _images.ImageSize
                End If
                s.Dock = DockStyle.None
                s.AutoSize = False
                s.Font = _form.Font
                s.Text = b.Text
                s.ShowItemToolTips = True
                If b.OptionsBar.MultiLine Then s.LayoutStyle = ToolStripLayoutStyle.Flow
                AddLinks(s.Items, b.LinksPersistInfo, place)
                b.Strip = s
                ' Every bar not docked Bottom goes into the top dock control, so Left, Right and
                ' None bars show as top rows in this stub and FloatLocation and FloatSize are
                ' ignored, whereas DevExpress docks such bars on their side or floats them.
                DockControls(If(b.DockStyle = BarDockStyle.Bottom, 1, 0)).Controls.Add(s)
            Next
            Dim f = TryCast(_form, Form)
            If f IsNot Nothing Then
                f.KeyPreview = True
                AddHandler f.KeyDown, AddressOf FormKeyDown
            End If
            BarController.Managers.Add(Me)
            ApplyStyle()
        End Sub

        ' Shortcut keys of the items, where no menu took them first.
        Private Sub FormKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            For Each it In Items
                If it.ItemShortcut IsNot Nothing AndAlso it.ItemShortcut.Key = e.KeyData AndAlso it.Enabled Then
                    e.Handled = True
                    it.PerformClick()
                    Return
                End If
            Next
        End Sub

        Friend Sub ApplyStyle()
            Dim r = BarController.MakeRenderer()
            If r Is Nothing Then Return
            For Each b In Bars
                If b.Strip IsNot Nothing Then b.Strip.Renderer = r
            Next
        End Sub
    End Class

End Namespace

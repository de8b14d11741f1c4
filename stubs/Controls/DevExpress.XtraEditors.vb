' Stand-in for DevExpress.XtraEditors (DevExpress editors library): the editor controls built on plain
' WinForms controls. Each keeps its settings in Properties (a repository item, possibly shared with a
' toolbar) and follows its changes; EditValue is the edited value, Text its shown form.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Friend Module EditorHelper
        ' True when two edit values mean the same (e.g. an Int16 key and an Int32 key).
        Function SameValue(ByVal a As Object, ByVal b As Object) As Boolean
            If a Is Nothing OrElse b Is Nothing Then Return a Is b
            Return a.Equals(b) OrElse a.ToString() = b.ToString()
        End Function

        ' Draws a list entry: its image (when the list has one at that index) and its text.
        Sub DrawEntry(ByVal e As DrawItemEventArgs, ByVal images As ImageList, ByVal imageIndex As Integer, ByVal text As String, ByVal font As Font)
            e.DrawBackground()
            Dim x As Integer = e.Bounds.X + 2
            If images IsNot Nothing Then
                If imageIndex >= 0 AndAlso imageIndex < images.Images.Count Then
                    images.Draw(e.Graphics, x, e.Bounds.Y + Math.Max(0, (e.Bounds.Height - images.ImageSize.Height) \ 2), imageIndex)
                End If
                x += images.ImageSize.Width + 3
            End If
            TextRenderer.DrawText(e.Graphics, text, font, New Rectangle(x, e.Bounds.Y, Math.Max(0, e.Bounds.Right - x), e.Bounds.Height), e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
            e.DrawFocusRectangle()
        End Sub
    End Module

    ''' <summary>
    ''' Both methods are empty here, and editors neither link to it nor take any look from it
    ''' (ImageComboBoxEdit.StyleController is only stored). A DevExpress StyleController applies its
    ''' appearance settings to each editor whose StyleController points to it.
    ''' </summary>
    Public Class StyleController
        Inherits Component
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button
        Public Property Style As ViewStyle

        ' Mono's button draws no text when it is lower than about 23 pixels (the "…" buttons).
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Height < 23 Then TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    ' A one-line text box.
    Public Class TextEdit
        Inherits TextBox
        ''' <summary>
        ''' TextEdit here is a WinForms TextBox, so it has the TextBox members and look. The
        ''' DevExpress TextEdit derives from BaseEdit and draws itself.
        ''' </summary>
        Private ReadOnly _properties As RepositoryItemTextEdit
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Me.New(New RepositoryItemTextEdit)
        End Sub

        Public Sub New(ByVal item As RepositoryItemTextEdit)
            _properties = item
            AddHandler item.PropertyChanged, AddressOf PropertiesChanged
            ApplyProperty(Nothing)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _properties
            End Get
        End Property

        Public Overridable Property EditValue As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub

        Private Sub PropertiesChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
            ApplyProperty(e.PropertyName)
        End Sub

        ' Applies the named setting of Properties (all of them for Nothing).
        Protected Overridable Sub ApplyProperty(ByVal name As String)
            If name Is Nothing OrElse name = "PasswordChar" Then PasswordChar = _properties.PasswordChar
            If name = "Enabled" Then Enabled = _properties.Enabled
            If (name Is Nothing OrElse name = "Style") AndAlso _properties.Style IsNot Nothing Then
                Select Case _properties.Style.HAlignment
                    Case HorzAlignment.Far : TextAlign = HorizontalAlignment.Right
                    Case HorzAlignment.Center : TextAlign = HorizontalAlignment.Center
                End Select
            End If
        End Sub
    End Class

    ' A multi-line text box.
    Public Class MemoEdit
        Inherits TextEdit
        Public Sub New()
            Me.New(New RepositoryItemMemoEdit)
        End Sub
        Public Sub New(ByVal item As RepositoryItemTextEdit)
            MyBase.New(item)
            Multiline = True : AcceptsReturn = True : ScrollBars = ScrollBars.Vertical
        End Sub
    End Class

    ' A text box with a drop-down button (or Alt+Down, F4) that opens a popup below it; the base of
    ' MemoExEdit and DateEdit. The popup closes on Escape and on a click outside it.
    Public MustInherit Class PopupBaseEdit
        Inherits UserControl
        Protected ReadOnly box As TextEdit
        Private ReadOnly dropButton As New Button
        Private popup As Form
        Public Event EditValueChanged As EventHandler

        Protected Sub New(ByVal item As RepositoryItemTextEdit)
            box = New TextEdit(item)
            Size = New Size(100, box.Height)
            box.Multiline = True : box.WordWrap = False : box.Dock = DockStyle.Fill
            dropButton.Width = 16 : dropButton.Dock = DockStyle.Right : dropButton.TabStop = False
            Controls.Add(box) : Controls.Add(dropButton)
            AddHandler dropButton.Paint, Sub(s, e) PaintGlyph(e.Graphics, dropButton.ClientRectangle)
            AddHandler dropButton.Click, Sub() If popup Is Nothing Then ShowPopup() Else ClosePopup()
            AddHandler box.KeyDown, Sub(s, e)
                                        If (e.Alt AndAlso e.KeyCode = Keys.Down) OrElse e.KeyCode = Keys.F4 Then ShowPopup() : e.Handled = True
                                    End Sub
        End Sub

        Protected Sub OnEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Sub PaintGlyph(ByVal g As Graphics, ByVal r As Rectangle)
            Dim x As Integer = r.Width \ 2, y As Integer = r.Height \ 2
            g.FillPolygon(SystemBrushes.ControlText, New Point() {New Point(x - 4, y - 2), New Point(x + 4, y - 2), New Point(x, y + 2)})
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            box.Focus()
        End Sub

        ' The control shown in the popup, made anew each time it opens.
        Protected MustOverride Function CreatePopupControl() As Control
        Protected Overridable Sub OnPopupClosed(ByVal content As Control)
        End Sub

        Public Sub ShowPopup()
            If popup IsNot Nothing Then Return
            Dim content As Control = CreatePopupControl()
            popup = New Form
            popup.FormBorderStyle = FormBorderStyle.None : popup.ShowInTaskbar = False
            popup.StartPosition = FormStartPosition.Manual
            popup.Bounds = New Rectangle(PointToScreen(New Point(0, Height)), content.Size)
            content.Dock = DockStyle.Fill
            popup.Controls.Add(content)
            AddHandler content.KeyDown, Sub(s, e)
                                            If e.KeyCode = Keys.Escape Then ClosePopup()
                                        End Sub
            Dim closer As New PopupCloser(Me)
            Application.AddMessageFilter(closer)
            AddHandler popup.Deactivate, Sub() ClosePopup()
            AddHandler popup.FormClosed, Sub()
                                             Application.RemoveMessageFilter(closer)
                                             OnPopupClosed(content)
                                         End Sub
            popup.Show(FindForm())
            content.Focus()
        End Sub

        Public Sub ClosePopup()
            Dim p As Form = popup
            popup = Nothing
            If p IsNot Nothing Then p.Close()
        End Sub

        ' Closes the popup when a mouse button goes down outside it and its button (also where no
        ' window manager reports deactivation).
        Private Class PopupCloser
            Implements IMessageFilter
            Private ReadOnly owner As PopupBaseEdit
            Public Sub New(ByVal owner As PopupBaseEdit)
                Me.owner = owner
            End Sub
            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                If m.Msg = &H201 OrElse m.Msg = &H204 OrElse m.Msg = &HA1 Then
                    Dim c As Control = Control.FromHandle(m.HWnd)
                    If c Is Nothing OrElse (c IsNot owner.dropButton AndAlso c.FindForm() IsNot owner.popup) Then owner.ClosePopup()
                End If
                Return False
            End Function
        End Class
    End Class

    ' A one-line text box whose drop-down opens a larger memo box for the whole text.
    Public Class MemoExEdit
        Inherits PopupBaseEdit

        Public Sub New()
            Me.New(New RepositoryItemMemoExEdit)
        End Sub

        Public Sub New(ByVal item As RepositoryItemTextEdit)
            MyBase.New(item)
            AddHandler box.TextChanged, Sub(s, e)
                                            OnTextChanged(e)
                                            OnEditValueChanged()
                                        End Sub
        End Sub

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return box.Properties
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                Return box.Text
            End Get
            Set(ByVal value As String)
                box.Text = value
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return box.Text
            End Get
            Set(ByVal value As Object)
                box.Text = Convert.ToString(value)
            End Set
        End Property

        Protected Overrides Sub PaintGlyph(ByVal g As Graphics, ByVal r As Rectangle)
            For i As Integer = -1 To 1
                g.FillRectangle(SystemBrushes.ControlText, r.Width \ 2 + 4 * i - 1, r.Height \ 2, 2, 2)
            Next
        End Sub

        Protected Overrides Function CreatePopupControl() As Control
            Dim memo As New TextBox
            memo.Multiline = True : memo.AcceptsReturn = True : memo.ScrollBars = ScrollBars.Vertical
            memo.Text = Text : memo.Size = New Size(Math.Max(Width, 200), 120)
            Return memo
        End Function

        ''' <summary>
        ''' Every close keeps the popup's text here, including Escape and a click outside. The
        ''' DevExpress MemoExEdit popup has OK and Cancel buttons and drops the changes when it is
        ''' cancelled.
        ''' </summary>
        Protected Overrides Sub OnPopupClosed(ByVal content As Control)
            Text = content.Text
        End Sub
    End Class

    ' A number box: EditValue is the Decimal that Text shows.
    Public Class CalcEdit
        Inherits TextEdit
        ''' <summary>
        ''' CalcEdit here is a plain text box with a key filter and no drop-down calculator, and the
        ''' PopupBorderStyle of its item is never read. The DevExpress CalcEdit opens a popup
        ''' calculator.
        ''' </summary>
        Public Sub New()
            Me.New(New RepositoryItemCalcEdit)
        End Sub
        Public Sub New(ByVal item As RepositoryItemTextEdit)
            MyBase.New(item)
        End Sub

        Public Overrides Property EditValue As Object
            Get
                Dim d As Decimal
                If Decimal.TryParse(Text, d) Then Return d
                Return If(Text.Trim() = "", Nothing, Text)
            End Get
            Set(ByVal value As Object)
                Text = Convert.ToString(If(value, ""))
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            Dim sep As String = Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
            If Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "-"c OrElse sep.IndexOf(e.KeyChar) >= 0) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    ' A date box: EditValue is the Date (Nothing while none is given), Text it as yyyy-MM-dd; the
    ' drop-down shows a month to pick from. Typed text is taken on leaving the box; Delete clears a
    ' box that takes no typing (TextEditStyle other than Standard).
    Public Class DateEdit
        Inherits PopupBaseEdit
        Private _editValue As Object

        Public Sub New()
            Me.New(New RepositoryItemDateEdit)
        End Sub

        Public Sub New(ByVal item As RepositoryItemDateEdit)
            MyBase.New(item)
            AddHandler item.PropertyChanged, Sub() ApplyStyle()
            ApplyStyle()
            AddHandler box.Leave, Sub() If Not box.ReadOnly Then Text = box.Text
            AddHandler box.KeyDown, Sub(s, e)
                                        If e.KeyCode = Keys.Delete AndAlso box.ReadOnly Then EditValue = Nothing
                                    End Sub
        End Sub

        Private Sub ApplyStyle()
            box.ReadOnly = Properties.TextEditStyle <> TextEditStyles.Standard
            box.BackColor = SystemColors.Window
        End Sub

        Public ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return CType(box.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(ByVal value As Object)
                If TypeOf value Is DBNull OrElse (TypeOf value Is String AndAlso Trim(CStr(value)) = "") Then value = Nothing
                If value IsNot Nothing AndAlso Not TypeOf value Is Date Then value = CDate(value)
                If value IsNot Nothing AndAlso CDate(value) = Date.MinValue Then value = Nothing
                Dim changed As Boolean = Not Object.Equals(_editValue, value)
                _editValue = value
                box.Text = Text
                If changed Then OnEditValueChanged()
            End Set
        End Property

        Public Property DateTime As Date
            Get
                Return If(_editValue Is Nothing, Date.MinValue, CDate(_editValue))
            End Get
            Set(ByVal value As Date)
                EditValue = value
            End Set
        End Property

        ' Setting text that is no date keeps the date it had.
        Public Overrides Property Text As String
            Get
                ' Text always uses yyyy-MM-dd here. DevExpress formats the date by the item's
                ' display settings, by default with the current culture's short date pattern.
                Return If(_editValue Is Nothing, "", CDate(_editValue).ToString("yyyy-MM-dd"))
            End Get
            Set(ByVal value As String)
                Dim d As Date
                If String.IsNullOrEmpty(Trim(value)) Then
                    EditValue = Nothing
                ElseIf Date.TryParse(value, d) Then
                    EditValue = d
                Else
                    box.Text = Text
                End If
            End Set
        End Property

        Protected Overrides Function CreatePopupControl() As Control
            Dim grid As New CalendarGrid(If(_editValue Is Nothing, Date.Today, CDate(_editValue)))
            AddHandler grid.Picked, Sub()
                                        EditValue = grid.Selected
                                        ClosePopup()
                                    End Sub
            Return grid
        End Function
    End Class

    ' One month of days to pick from: the arrows in the title row page the months; a click, or
    ' Enter after the arrow keys, picks a day.
    Friend Class CalendarGrid
        Inherits Control
        Private Const Cols As Integer = 7
        Private ReadOnly cellW, cellH As Integer
        Private _selected As Date
        Public Event Picked As EventHandler

        Public Sub New(ByVal selected As Date)
            SetStyle(ControlStyles.Selectable Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
            BackColor = SystemColors.Window
            _selected = selected.Date
            cellW = Font.Height * 2 : cellH = Font.Height + 6
            Size = New Size(cellW * Cols + 2, cellH * 8 + 2)
        End Sub

        Public ReadOnly Property Selected As Date
            Get
                Return _selected
            End Get
        End Property

        Private ReadOnly Property FirstCell As Date
            Get
                Dim first As New Date(_selected.Year, _selected.Month, 1)
                Return first.AddDays(-CInt(first.DayOfWeek))
            End Get
        End Property

        Private Sub MoveTo(ByVal d As Date)
            If d < New Date(1753, 1, 1) OrElse d > New Date(9998, 12, 31) Then Return
            _selected = d : Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            Dim title As New Rectangle(1, 1, cellW * Cols, cellH)
            g.FillRectangle(SystemBrushes.ActiveCaption, title)
            Dim f As TextFormatFlags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
            TextRenderer.DrawText(g, _selected.ToString("yyyy-MM"), Font, title, SystemColors.ActiveCaptionText, f)
            TextRenderer.DrawText(g, "<", Font, New Rectangle(1, 1, cellW, cellH), SystemColors.ActiveCaptionText, f)
            TextRenderer.DrawText(g, ">", Font, New Rectangle(1 + cellW * (Cols - 1), 1, cellW, cellH), SystemColors.ActiveCaptionText, f)
            ' The day names here are a fixed string, and FirstCell always starts each week on
            ' Sunday. The DevExpress calendar takes both from the current culture.
            Dim names As String = "日一二三四五六"
            For c As Integer = 0 To Cols - 1
                TextRenderer.DrawText(g, names.Substring(c, 1), Font, CellRect(0, c), SystemColors.GrayText, f)
            Next
            Dim d As Date = FirstCell
            For r As Integer = 1 To 6
                For c As Integer = 0 To Cols - 1
                    Dim rc As Rectangle = CellRect(r, c)
                    Dim color As Color = If(d.Month = _selected.Month, SystemColors.WindowText, SystemColors.GrayText)
                    If d = _selected Then g.FillRectangle(SystemBrushes.Highlight, rc) : color = SystemColors.HighlightText
                    If d = Date.Today Then g.DrawRectangle(Pens.Red, rc.X, rc.Y, rc.Width - 1, rc.Height - 1)
                    TextRenderer.DrawText(g, d.Day.ToString(), Font, rc, color, f)
                    d = d.AddDays(1)
                Next
            Next
        End Sub

        ' Row 0 holds the day names, rows 1 to 6 the days (the title row lies above row 0).
        Private Function CellRect(ByVal row As Integer, ByVal col As Integer) As Rectangle
            Return New Rectangle(1 + col * cellW, 1 + (row + 1) * cellH, cellW, cellH)
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            Dim col As Integer = Math.Min(Cols - 1, Math.Max(0, (e.X - 1) \ cellW)), row As Integer = (e.Y - 1) \ cellH - 1
            If row = -1 AndAlso col = 0 Then
                MoveTo(_selected.AddMonths(-1))
            ElseIf row = -1 AndAlso col = Cols - 1 Then
                MoveTo(_selected.AddMonths(1))
            ElseIf row >= 1 AndAlso row <= 6 Then
                MoveTo(FirstCell.AddDays((row - 1) * Cols + col))
                RaiseEvent Picked(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return (keyData And Keys.KeyCode) <> Keys.Tab OrElse MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Select Case e.KeyCode
                Case Keys.Left : MoveTo(_selected.AddDays(-1))
                Case Keys.Right : MoveTo(_selected.AddDays(1))
                Case Keys.Up : MoveTo(_selected.AddDays(-7))
                Case Keys.Down : MoveTo(_selected.AddDays(7))
                Case Keys.PageUp : MoveTo(_selected.AddMonths(-1))
                Case Keys.PageDown : MoveTo(_selected.AddMonths(1))
                Case Keys.Enter : RaiseEvent Picked(Me, EventArgs.Empty)
            End Select
        End Sub
    End Class

    ' A drop-down list of Properties.Items; EditValue is the chosen item (or the typed text).
    Public Class ComboBoxEdit
        Inherits ComboBox
        ''' <summary>
        ''' This control derives from WinForms ComboBox, so Items is its own list, rebuilt from
        ''' Properties.Items, and entries added straight to it are cleared the next time
        ''' Properties.Items changes. The DevExpress ComboBoxEdit derives from PopupBaseEdit and
        ''' keeps its entries only in Properties.Items.
        ''' </summary>
        Private ReadOnly _properties As RepositoryItemComboBox
        Private _editValue As Object
        Private syncing As Boolean
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Me.New(New RepositoryItemComboBox)
        End Sub

        Public Sub New(ByVal item As RepositoryItemComboBox)
            _properties = item
            AddHandler item.PropertyChanged, AddressOf PropertiesChanged
            AddHandler item.Items.Changed, AddressOf ItemsChanged
            ApplyProperty(Nothing)
            ItemsChanged(Nothing, Nothing)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return _properties
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(ByVal value As Object)
                SetEditValue(value, True)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If DropDownStyle <> ComboBoxStyle.DropDownList Then Return MyBase.Text
                Return If(SelectedIndex >= 0, GetItemText(SelectedItem), "")
            End Get
            Set(ByVal value As String)
                Dim i As Integer = FindStringExact(value)
                If i >= 0 Then SelectedIndex = i Else EditValue = value
            End Set
        End Property

        Private Sub SetEditValue(ByVal value As Object, ByVal show As Boolean)
            Dim changed As Boolean = Not SameValue(_editValue, value)
            _editValue = value
            If show Then ShowEditValue()
            If changed Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        ' The index of the list entry showing the given edit value.
        Protected Overridable Function FindItem(ByVal value As Object) As Integer
            For i As Integer = 0 To Items.Count - 1
                If SameValue(Items(i), value) Then Return i
            Next
            Return -1
        End Function

        ' The edit value a list entry stands for.
        Protected Overridable Function ValueOf(ByVal item As Object) As Object
            Return item
        End Function

        Private Sub ShowEditValue()
            syncing = True
            Try
                Dim i As Integer = FindItem(_editValue)
                If SelectedIndex <> i Then SelectedIndex = i
                If i < 0 AndAlso DropDownStyle = ComboBoxStyle.DropDown Then MyBase.Text = Convert.ToString(_editValue)
            Finally
                syncing = False
            End Try
        End Sub

        Private Sub ItemsChanged(ByVal sender As Object, ByVal e As EventArgs)
            syncing = True
            Try
                BeginUpdate()
                Items.Clear()
                Dim w As Integer = Math.Max(Width, 1)
                For Each o As Object In _properties.Items
                    Items.Add(o)
                    w = Math.Max(w, TextRenderer.MeasureText(GetItemText(o), Font).Width + ItemHeight + 8)
                Next
                DropDownWidth = w
                EndUpdate()
            Finally
                syncing = False
            End Try
            ShowEditValue()
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            If syncing AndAlso Items.Count = 0 Then Return
            If Not syncing Then
                If SelectedIndex >= 0 Then
                    SetEditValue(ValueOf(SelectedItem), False)
                ElseIf DropDownStyle = ComboBoxStyle.DropDownList Then
                    SetEditValue(Nothing, False)
                End If
            End If
            MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not syncing AndAlso SelectedIndex < 0 AndAlso DropDownStyle = ComboBoxStyle.DropDown Then SetEditValue(MyBase.Text, False)
            MyBase.OnTextChanged(e)
        End Sub

        Private Sub PropertiesChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
            ApplyProperty(e.PropertyName)
        End Sub

        Protected Overridable Sub ApplyProperty(ByVal name As String)
            If name Is Nothing OrElse name = "TextEditStyle" Then
                DropDownStyle = If(_properties.TextEditStyle = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
                ShowEditValue()
            End If
            If name = "Enabled" Then Enabled = _properties.Enabled
        End Sub
    End Class

    ' A drop-down list of ImageComboBoxItems drawn with their images; EditValue is the chosen item's Value.
    Public Class ImageComboBoxEdit
        Inherits ComboBoxEdit

        Public Sub New()
            Me.New(New RepositoryItemImageComboBox)
        End Sub

        Public Sub New(ByVal item As RepositoryItemImageComboBox)
            MyBase.New(item)
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemImageComboBox)
            End Get
        End Property

        Public Property StyleController As StyleController

        ' The chosen item's value (the same as EditValue).
        Public ReadOnly Property Value As Object
            Get
                Return EditValue
            End Get
        End Property

        Protected Overrides Function FindItem(ByVal value As Object) As Integer
            For i As Integer = 0 To Items.Count - 1
                If Items(i) Is value OrElse SameValue(ValueOf(Items(i)), value) Then Return i
            Next
            Return -1
        End Function

        Protected Overrides Function ValueOf(ByVal item As Object) As Object
            Return If(TypeOf item Is ImageComboBoxItem, CType(item, ImageComboBoxItem).Value, item)
        End Function

        Protected Overrides Sub ApplyProperty(ByVal name As String)
            If name Is Nothing OrElse name = "TextEditStyle" Then DropDownStyle = ComboBoxStyle.DropDownList
            If name = "Enabled" Then Enabled = Properties.Enabled
            If (name Is Nothing OrElse name = "SmallImages") AndAlso Properties.SmallImages IsNot Nothing Then
                ItemHeight = Math.Max(ItemHeight, Properties.SmallImages.ImageSize.Height + 2)
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            If e.Index < 0 OrElse e.Index >= Items.Count Then e.DrawBackground() : Return
            Dim it As Object = Items(e.Index)
            Dim imageIndex As Integer = If(TypeOf it Is ImageComboBoxItem, CType(it, ImageComboBoxItem).ImageIndex, -1)
            DrawEntry(e, Properties.SmallImages, imageIndex, it.ToString(), Font)
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    ' A group of radio buttons, one per RadioGroupItem; EditValue is the chosen item's Value, Text it as text.
    Public Class RadioGroup
        Inherits Panel
        Private ReadOnly _properties As RepositoryItemRadioGroup
        Private _editValue As Object
        Private _selectedIndex As Integer = -1
        Private syncing As Boolean
        Public Event EditValueChanged As EventHandler
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            Me.New(New RepositoryItemRadioGroup)
        End Sub

        Public Sub New(ByVal item As RepositoryItemRadioGroup)
            _properties = item
            BorderStyle = BorderStyle.Fixed3D
            AddHandler item.Items.Changed, AddressOf ItemsChanged
            ItemsChanged(Nothing, Nothing)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return _properties
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(ByVal value As Object)
                _editValue = value
                SelectedIndex = FindItem(value)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return Convert.ToString(_editValue)
            End Get
            Set(ByVal value As String)
                EditValue = value
            End Set
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return _selectedIndex
            End Get
            Set(ByVal value As Integer)
                If value >= _properties.Items.Count Then value = -1
                If value >= 0 Then _editValue = CType(_properties.Items(value), RadioGroupItem).Value
                syncing = True
                For i As Integer = 0 To Controls.Count - 1
                    CType(Controls(i), RadioButton).Checked = (i = value)
                Next
                syncing = False
                If value = _selectedIndex Then Return
                _selectedIndex = value
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
                _properties.RaiseSelectedIndexChanged(Me)
            End Set
        End Property

        Private Function FindItem(ByVal value As Object) As Integer
            For i As Integer = 0 To _properties.Items.Count - 1
                If SameValue(CType(_properties.Items(i), RadioGroupItem).Value, value) Then Return i
            Next
            Return -1
        End Function

        Private Sub ItemsChanged(ByVal sender As Object, ByVal e As EventArgs)
            Controls.Clear()
            For Each it As RadioGroupItem In _properties.Items
                Dim rb As New RadioButton
                rb.Text = it.Description : rb.AutoSize = False
                AddHandler rb.CheckedChanged, AddressOf ButtonChecked
                Controls.Add(rb)
            Next
            _selectedIndex = -1
            SelectedIndex = FindItem(_editValue)
            PerformLayout()
        End Sub

        Private Sub ButtonChecked(ByVal sender As Object, ByVal e As EventArgs)
            Dim rb As RadioButton = CType(sender, RadioButton)
            If Not syncing AndAlso rb.Checked Then SelectedIndex = Controls.IndexOf(rb)
        End Sub

        ' One row per item when they fit the height, else side by side (each at least as wide as it needs).
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim n As Integer = Controls.Count
            If n = 0 Then Return
            Dim r As Rectangle = DisplayRectangle
            Dim rows As Boolean = r.Height \ n >= Font.Height + 4
            Dim x As Integer = r.X
            For i As Integer = 0 To n - 1
                If rows Then
                    Controls(i).Bounds = New Rectangle(r.X + 4, r.Y + i * r.Height \ n, r.Width - 4, r.Height \ n)
                Else
                    Dim w As Integer = Math.Max(r.Width \ n, TextRenderer.MeasureText(Controls(i).Text, Font).Width + 18)
                    Controls(i).Bounds = New Rectangle(x, r.Y, w, r.Height)
                    x += w
                End If
            Next
        End Sub
    End Class

    ' A check box: EditValue is True/False (Nothing when grayed).
    Public Class CheckEdit
        Inherits CheckBox
        Private ReadOnly _properties As RepositoryItemCheckEdit
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Me.New(New RepositoryItemCheckEdit)
        End Sub

        Public Sub New(ByVal item As RepositoryItemCheckEdit)
            _properties = item
            ' AllowGrayed is read only here, at construction, so later changes to it do not reach
            ' the box, and BorderStyle never does. DevExpress editors follow changes to their
            ' repository item.
            ThreeState = item.AllowGrayed
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property EditValue As Object
            Get
                If CheckState = CheckState.Indeterminate Then Return Nothing
                Return Checked
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse TypeOf value Is DBNull Then
                    CheckState = If(ThreeState, CheckState.Indeterminate, CheckState.Unchecked)
                Else
                    Checked = CBool(value)
                End If
            End Set
        End Property

        Protected Overrides Sub OnCheckStateChanged(ByVal e As EventArgs)
            MyBase.OnCheckStateChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
    End Class

    ' A list box drawing each ImageListBoxItem with its image from ImageList and its value as text.
    Public Class ImageListBoxControl
        Inherits ListBox
        Implements ISupportInitialize
        Private _imageList As ImageList

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Public Property ImageList As ImageList
            Get
                Return _imageList
            End Get
            Set(ByVal value As ImageList)
                _imageList = value
                If value IsNot Nothing Then ItemHeight = Math.Max(ItemHeight, value.ImageSize.Height + 2)
                Invalidate()
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return If(SelectedIndex >= 0, GetItemText(SelectedItem), "")
            End Get
            Set(ByVal value As String)
                SelectedIndex = FindStringExact(value)
            End Set
        End Property

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            If e.Index < 0 OrElse e.Index >= Items.Count Then e.DrawBackground() : Return
            Dim it As Object = Items(e.Index)
            Dim imageIndex As Integer = If(TypeOf it Is ImageListBoxItem, CType(it, ImageListBoxItem).ImageIndex, -1)
            DrawEntry(e, _imageList, imageIndex, it.ToString(), Font)
            MyBase.OnDrawItem(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

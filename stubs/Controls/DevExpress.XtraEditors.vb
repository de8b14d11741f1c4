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
            TextRenderer.DrawText(e.Graphics, text, font, New Rectangle(x, e.Bounds.Y, Math.Max(0, e.Bounds.Right - x), e.Bounds.Height), e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            e.DrawFocusRectangle()
        End Sub
    End Module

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
    End Class

    ' A one-line text box.
    Public Class TextEdit
        Inherits TextBox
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

    ' A one-line text box whose drop-down button (or Alt+Down) opens a larger memo box for the whole text.
    Public Class MemoExEdit
        Inherits UserControl
        Private ReadOnly box As TextEdit
        Private ReadOnly dropButton As New Button
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Me.New(New RepositoryItemMemoExEdit)
        End Sub

        Public Sub New(ByVal item As RepositoryItemTextEdit)
            box = New TextEdit(item)
            Size = New Size(100, box.Height)
            box.Multiline = True : box.WordWrap = False : box.Dock = DockStyle.Fill
            dropButton.Width = 18 : dropButton.Dock = DockStyle.Right : dropButton.TabStop = False
            Controls.Add(box) : Controls.Add(dropButton)
            AddHandler dropButton.Paint, Sub(s, e)
                                             For i As Integer = -1 To 1
                                                 e.Graphics.FillRectangle(SystemBrushes.ControlText, dropButton.Width \ 2 + 4 * i - 1, dropButton.Height \ 2, 2, 2)
                                             Next
                                         End Sub
            AddHandler dropButton.Click, Sub() ShowPopup()
            AddHandler box.TextChanged, Sub(s, e)
                                            OnTextChanged(e)
                                            RaiseEvent EditValueChanged(Me, e)
                                        End Sub
            AddHandler box.KeyDown, Sub(s, e)
                                        If e.Alt AndAlso e.KeyCode = Keys.Down Then ShowPopup() : e.Handled = True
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

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            box.Focus()
        End Sub

        ' Shows the whole text in a memo box below the editor; the text is taken back when it closes.
        Public Sub ShowPopup()
            Dim popup As New Form
            popup.FormBorderStyle = FormBorderStyle.None : popup.ShowInTaskbar = False
            popup.StartPosition = FormStartPosition.Manual
            popup.Bounds = New Rectangle(PointToScreen(New Point(0, Height)), New Size(Math.Max(Width, 200), 120))
            Dim memo As New TextBox
            memo.Multiline = True : memo.AcceptsReturn = True : memo.ScrollBars = ScrollBars.Vertical
            memo.Dock = DockStyle.Fill : memo.Text = Text
            popup.Controls.Add(memo)
            AddHandler memo.KeyDown, Sub(s, e)
                                         If e.KeyCode = Keys.Escape Then popup.Close()
                                     End Sub
            Dim closer As New PopupCloser(popup)
            Application.AddMessageFilter(closer)
            AddHandler popup.Deactivate, Sub() popup.Close()
            AddHandler popup.FormClosed, Sub()
                                             Application.RemoveMessageFilter(closer)
                                             Text = memo.Text
                                         End Sub
            popup.Show(FindForm())
            memo.Focus()
        End Sub

        ' Closes the popup when a mouse button goes down outside it (also where no window manager reports deactivation).
        Private Class PopupCloser
            Implements IMessageFilter
            Private ReadOnly popup As Form
            Public Sub New(ByVal popup As Form)
                Me.popup = popup
            End Sub
            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                If m.Msg = &H201 OrElse m.Msg = &H204 OrElse m.Msg = &HA1 Then
                    Dim c As Control = Control.FromHandle(m.HWnd)
                    If c Is Nothing OrElse c.FindForm() IsNot popup Then popup.Close()
                End If
                Return False
            End Function
        End Class
    End Class

    ' A number box: EditValue is the Decimal that Text shows.
    Public Class CalcEdit
        Inherits TextEdit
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

    ' A date picker: EditValue is the picked Date (Nothing while none is picked), Text it as yyyy-MM-dd.
    Public Class DateEdit
        Inherits DateTimePicker
        Private ReadOnly _properties As RepositoryItemDateEdit
        Private _editValue As Object
        Private setting As Boolean
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Me.New(New RepositoryItemDateEdit)
        End Sub

        Public Sub New(ByVal item As RepositoryItemDateEdit)
            _properties = item
            Format = DateTimePickerFormat.Custom
            ShowEditValue()
        End Sub

        Public ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return _properties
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
                _editValue = value
                ShowEditValue()
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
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

        Public Overrides Property Text As String
            Get
                Return If(_editValue Is Nothing, "", CDate(_editValue).ToString("yyyy-MM-dd"))
            End Get
            Set(ByVal value As String)
                EditValue = value
            End Set
        End Property

        ' Delete clears the date; closing the calendar picks the date shown even when it did not change.
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Delete Then EditValue = Nothing : e.Handled = True
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnCloseUp(ByVal e As EventArgs)
            If _editValue Is Nothing Then EditValue = Value.Date
            MyBase.OnCloseUp(e)
        End Sub

        Private Sub ShowEditValue()
            setting = True
            Try
                If _editValue Is Nothing Then
                    CustomFormat = " "
                Else
                    CustomFormat = "yyyy-MM-dd"
                    Value = CDate(_editValue)
                End If
            Finally
                setting = False
            End Try
        End Sub

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            If Not setting Then EditValue = Value.Date
            MyBase.OnValueChanged(e)
        End Sub
    End Class

    ' A drop-down list of Properties.Items; EditValue is the chosen item (or the typed text).
    Public Class ComboBoxEdit
        Inherits ComboBox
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
                For Each o As Object In _properties.Items : Items.Add(o) : Next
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

        ' One row per item when they fit the height, else one column per item.
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim n As Integer = Controls.Count
            If n = 0 Then Return
            Dim r As Rectangle = DisplayRectangle
            Dim rows As Boolean = r.Height \ n >= Font.Height + 4
            For i As Integer = 0 To n - 1
                If rows Then
                    Controls(i).Bounds = New Rectangle(r.X + 4, r.Y + i * r.Height \ n, r.Width - 4, r.Height \ n)
                Else
                    Controls(i).Bounds = New Rectangle(r.X + 4 + i * r.Width \ n, r.Y, r.Width \ n - 4, r.Height)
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

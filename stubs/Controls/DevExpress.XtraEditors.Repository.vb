' Stand-in for DevExpress.XtraEditors.Repository (DevExpress editors library): the settings objects
' (Properties) of the editors. The editors showing an item follow its changes (PropertyChanged), and
' CreateEditor makes a working editor from an item (used by toolbar edit items).
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize
        Public Event PropertyChanged As PropertyChangedEventHandler
        Private _enabled As Boolean = True
        Private _style As ViewStyle

        Public Property Name As String
        ''' <summary>
        ''' AutoHeight and AllowFocused are only stored here and no editor reads them. In
        ''' DevExpress, AutoHeight set to True fits an editor's height to its font, and AllowFocused
        ''' set to False keeps the editor from taking focus.
        ''' </summary>
        Public Property AutoHeight As Boolean = True
        Public Property AllowFocused As Boolean = True
        Public Property StyleBorder As ViewStyle

        Public Property Style As ViewStyle
            Get
                Return _style
            End Get
            Set(ByVal value As ViewStyle)
                _style = value : OnChanged("Style")
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                _enabled = value : OnChanged("Enabled")
            End Set
        End Property

        Protected Sub OnChanged(ByVal name As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Overridable Function CreateEditor() As Control
            Return New TextEdit()
        End Function
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private _passwordChar As Char
        Private _textEditStyle As TextEditStyles
        Public ReadOnly Property Buttons As New EditorButtonCollection
        ''' <summary>
        ''' No editor here formats its text by DisplayFormat. DevExpress editors use it to show the
        ''' value while it is not being edited.
        ''' </summary>
        Public ReadOnly Property DisplayFormat As New FormatInfo

        Public Property PasswordChar As Char
            Get
                Return _passwordChar
            End Get
            Set(ByVal value As Char)
                _passwordChar = value : OnChanged("PasswordChar")
            End Set
        End Property

        Public Property TextEditStyle As TextEditStyles
            Get
                Return _textEditStyle
            End Get
            Set(ByVal value As TextEditStyles)
                _textEditStyle = value : OnChanged("TextEditStyle")
            End Set
        End Property

        Public Overrides Function CreateEditor() As Control
            Return New TextEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
        Public Overrides Function CreateEditor() As Control
            Return New MemoEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemMemoExEdit
        Inherits RepositoryItemTextEdit
        Public Overrides Function CreateEditor() As Control
            Return New MemoExEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemTextEdit
        Public Property PopupBorderStyle As PopupBorderStyles
        Public Overrides Function CreateEditor() As Control
            Return New CalcEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemTextEdit
        ''' <summary>
        ''' This is only stored, and the month grid here never shows week numbers, unlike the
        ''' DevExpress calendar with this set.
        ''' </summary>
        Public Property ShowWeekNumbers As Boolean
        Public Overrides Function CreateEditor() As Control
            Return New DateEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Items As New EditorItemCollection
        Public Overrides Function CreateEditor() As Control
            Return New ComboBoxEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox
        Private _smallImages As ImageList
        Public Property LargeImages As ImageList

        Public Property SmallImages As ImageList
            Get
                Return _smallImages
            End Get
            Set(ByVal value As ImageList)
                _smallImages = value : OnChanged("SmallImages")
            End Set
        End Property

        ' The item itself (older code reaches the items through it).
        Public ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return Me
            End Get
        End Property

        Public Overrides Function CreateEditor() As Control
            Return New ImageComboBoxEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Public ReadOnly Property Items As New EditorItemCollection
        ' Raised when the selection changes in any radio group showing this item.
        Public Event SelectedIndexChanged As EventHandler

        Friend Sub RaiseSelectedIndexChanged(ByVal sender As Object)
            RaiseEvent SelectedIndexChanged(sender, EventArgs.Empty)
        End Sub

        Public Overrides Function CreateEditor() As Control
            Return New RadioGroup(Me)
        End Function
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Public Property AllowGrayed As Boolean
        Public Property BorderStyle As BorderStyles
        Public Overrides Function CreateEditor() As Control
            Return New CheckEdit(Me)
        End Function
    End Class
End Namespace

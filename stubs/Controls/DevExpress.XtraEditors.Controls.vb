' Stand-in for DevExpress.XtraEditors.Controls (DevExpress editors library): editor buttons, the item
' types of image combo boxes, image list boxes and radio groups, their lists and the editor enums.
Namespace DevExpress.XtraEditors.Controls
    ''' <summary>
    ''' Only Combo and Auto are defined here, while the DevExpress enum has many more button kinds,
    ''' such as Ellipsis and Glyph.
    ''' </summary>
    Public Enum ButtonPredefines
        Combo
        [Auto]
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum BorderStyles
        [Default]
    End Enum

    Public Enum PopupBorderStyles
        [Default]
        Simple
    End Enum

    Public Class EditorButton
        Public Property Kind As ButtonPredefines
        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits CollectionBase
        Public Sub AddRange(ByVal buttons As EditorButton())
            For Each b As EditorButton In buttons : List.Add(b) : Next
        End Sub
    End Class

    ' The item list of a combo box, image combo box or radio group; Changed tells the editors showing it.
    Public Class EditorItemCollection
        Inherits CollectionBase
        Public Event Changed As EventHandler
        Private updating As Boolean

        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return List(index)
            End Get
        End Property

        Public Function Add(ByVal item As Object) As Integer
            Return List.Add(item)
        End Function

        Public Sub AddRange(ByVal items As Object())
            updating = True
            Try
                For Each o As Object In items : List.Add(o) : Next
            Finally
                updating = False
            End Try
            OnChanged()
        End Sub

        Public Function IndexOf(ByVal item As Object) As Integer
            Return List.IndexOf(item)
        End Function

        Private Sub OnChanged()
            If Not updating Then RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnClearComplete()
            OnChanged()
        End Sub
        Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
            OnChanged()
        End Sub
        Protected Overrides Sub OnRemoveComplete(ByVal index As Integer, ByVal value As Object)
            OnChanged()
        End Sub
    End Class

    Public Class ImageComboBoxItem
        Public Property Description As String
        Public Property Value As Object
        Public Property ImageIndex As Integer
        Public Sub New(ByVal description As String, ByVal value As Object, ByVal imageIndex As Integer)
            Me.Description = description : Me.Value = value : Me.ImageIndex = imageIndex
        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class ImageListBoxItem
        Public Property Value As Object
        Public Property ImageIndex As Integer
        Public Sub New(ByVal value As Object, ByVal imageIndex As Integer)
            Me.Value = value : Me.ImageIndex = imageIndex
        End Sub
        Public Overrides Function ToString() As String
            Return If(Value Is Nothing, "", Value.ToString())
        End Function
    End Class

    Public Class RadioGroupItem
        Public Property Value As Object
        Public Property Description As String
        Public Sub New(ByVal value As Object, ByVal description As String)
            Me.Value = value : Me.Description = description
        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class
End Namespace

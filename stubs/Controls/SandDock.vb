' Stand-in for TD.SandDock (Divelements SandDock), as used by House.exe (002): a DocumentContainer
' holding DockControls as tabbed documents, and the layout systems its designer code builds.
' DocumentContainer is a WinForms TabControl and each DockControl a TabPage, so the DockControls
' added to it show as tabs, captioned with their Text. The layout given in LayoutSystem sets the
' tab order and the tab shown first (the DocumentLayoutSystem's selected control).

Imports System.Collections.Generic

Namespace TD.SandDock

    ''' <summary>Base of the layout systems; only a holder here.</summary>
    Public MustInherit Class LayoutSystemBase
        ''' <summary>The document controls this layout holds, in tab order, and the one shown.</summary>
        Friend MustOverride Sub CollectDocuments(documents As List(Of DockControl), ByRef selected As DockControl)
    End Class

    Public Class SplitLayoutSystem
        Inherits LayoutSystemBase

        Private ReadOnly _layoutSystems As LayoutSystemBase()

        Public Sub New(desiredWidth As Integer, desiredHeight As Integer, splitMode As Global.System.Windows.Forms.Orientation, layoutSystems As LayoutSystemBase())
            _layoutSystems = If(layoutSystems, New LayoutSystemBase() {})
        End Sub

        Friend Overrides Sub CollectDocuments(documents As List(Of DockControl), ByRef selected As DockControl)
            For Each layout As LayoutSystemBase In _layoutSystems
                If layout IsNot Nothing Then layout.CollectDocuments(documents, selected)
            Next
        End Sub
    End Class

    Public Class DocumentLayoutSystem
        Inherits LayoutSystemBase

        Private ReadOnly _controls As DockControl()
        Private ReadOnly _selected As DockControl

        Public Sub New(desiredWidth As Integer, desiredHeight As Integer, controls As DockControl(), selectedControl As DockControl)
            _controls = If(controls, New DockControl() {})
            _selected = selectedControl
        End Sub

        Friend Overrides Sub CollectDocuments(documents As List(Of DockControl), ByRef selected As DockControl)
            For Each control As DockControl In _controls
                If control IsNot Nothing Then documents.Add(control)
            Next
            If selected Is Nothing Then selected = _selected
        End Sub
    End Class

    ''' <summary>One tabbed document; its Text is the tab's caption.</summary>
    Public Class DockControl
        Inherits Global.System.Windows.Forms.TabPage

        Public Property Closable As Boolean = True
        Public Property Guid As Global.System.Guid
    End Class

    ''' <summary>Shows its DockControls as tabs.</summary>
    Public Class DocumentContainer
        Inherits Global.System.Windows.Forms.TabControl

        Private _layoutSystem As LayoutSystemBase

        Public Property Guid As Global.System.Guid
        Public Property Manager As Object

        Public Property LayoutSystem As LayoutSystemBase
            Get
                Return _layoutSystem
            End Get
            Set(value As LayoutSystemBase)
                _layoutSystem = value
                ApplyLayout()
            End Set
        End Property

        Private Sub ApplyLayout()
            If _layoutSystem Is Nothing Then Return
            Dim documents As New List(Of DockControl)
            Dim selected As DockControl = Nothing
            _layoutSystem.CollectDocuments(documents, selected)
            ' Pages already added keep their place unless the layout names them in another order.
            Dim index As Integer = 0
            For Each document As DockControl In documents
                If TabPages.Contains(document) Then
                    If TabPages.IndexOf(document) <> index Then
                        TabPages.Remove(document)
                        TabPages.Insert(index, document)
                    End If
                    index += 1
                End If
            Next
            If selected IsNot Nothing AndAlso TabPages.Contains(selected) Then SelectedTab = selected
        End Sub
    End Class

End Namespace

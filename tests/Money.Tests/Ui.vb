Imports System.Reflection
Imports System.Threading

' The dialogs' answers, the messages and the program's database are shared: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test body on its own STA thread with a time limit, and answers the modal dialogs it
''' opens: each reply is a button text ("OK", "Yes", "No", "Cancel") or an Action(Of Form).
''' Messages holds what each dialog said (a message box's text, else the form's title).
''' </summary>
Public Module Ui
    Public Messages As New List(Of String)

    Public Sub Run(ByVal body As Action, ByVal ParamArray answers() As Object)
        Dim run As New Answerer(answers)
        Messages = run.Messages
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim timer As New Windows.Forms.Timer With {.Interval = 100}
                                AddHandler timer.Tick, AddressOf run.Answer
                                timer.Start()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                                timer.Dispose()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(60000) Then
            ' Let the stuck body end by closing whatever it waits on, so later tests run clean.
            run.Abandoned = True
            t.Join(10000)
            Throw New TimeoutException("test body did not finish; dialogs: " & String.Join(" | ", run.Messages))
        End If
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Class Answerer
        Public ReadOnly Messages As New List(Of String)
        Public Abandoned As Boolean
        Private ReadOnly replies As Queue(Of Object)
        Private ReadOnly answered As New Dictionary(Of Form, Integer)
        Private count As Integer

        Public Sub New(ByVal answers() As Object)
            replies = New Queue(Of Object)(answers)
        End Sub

        ' Answers the newest modal dialog of this thread. A form is answered again only after
        ' another dialog has been answered since (a login form shown again after its error
        ' message, say).
        Public Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
            For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
                Dim f As Form = Application.OpenForms(i)
                If f.InvokeRequired OrElse Not f.Modal OrElse Not f.Visible Then Continue For
                If Abandoned Then f.Close() : Return
                If answered.ContainsKey(f) AndAlso answered(f) = count - 1 Then Return
                answered(f) = count
                count += 1
                Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                If replies.Count = 0 Then
                    Messages.Add("(unexpected dialog, closed)")
                    f.Close()
                    Return
                End If
                Dim reply As Object = replies.Dequeue()
                If TypeOf reply Is Action(Of Form) Then
                    f.BeginInvoke(reply, f)
                Else
                    f.BeginInvoke(New Action(Sub() Click(f, CStr(reply))))
                End If
                Return
            Next
        End Sub
    End Class

    ''' <summary>Clicks the button (any IButtonControl) whose text or name is given.</summary>
    Public Sub Click(ByVal parent As Control, ByVal textOrName As String)
        Dim b As Control = Find(parent, textOrName)
        If b Is Nothing Then Throw New ArgumentException("no button " & textOrName & " on " & parent.Text)
        CType(b, IButtonControl).PerformClick()
    End Sub

    ''' <summary>Clicks a bar item (by its Name) through its link in the main menu, or on a tool bar.</summary>
    Public Sub Bar(ByVal f As Form, ByVal name As String, Optional ByVal tool As Boolean = False)
        Dim found As ToolStripItem = Nothing
        Dim walk As Action(Of Control) = Sub(c)
                                             If TypeOf c Is ToolStrip AndAlso (c Is f.MainMenuStrip) <> tool AndAlso found Is Nothing Then found = FindItem(CType(c, ToolStrip).Items, name)
                                             For Each k As Control In c.Controls : walk(k) : Next
                                         End Sub
        walk(f)
        If found Is Nothing Then Throw New ArgumentException("no bar item " & name)
        found.PerformClick()
    End Sub

    Public Function FindItem(ByVal items As ToolStripItemCollection, ByVal name As String) As ToolStripItem
        For Each it As ToolStripItem In items
            If it.Name = name Then Return it
            Dim d As ToolStripDropDownItem = TryCast(it, ToolStripDropDownItem)
            Dim inner As ToolStripItem = If(d Is Nothing, Nothing, FindItem(d.DropDownItems, name))
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Types a lambda as a dialog reply.</summary>
    Public Function Act(ByVal a As Action(Of Form)) As Action(Of Form)
        Return a
    End Function

    Public Function Find(ByVal parent As Control, ByVal textOrName As String) As Control
        For Each c As Control In parent.Controls
            If TypeOf c Is IButtonControl AndAlso (c.Text.Replace("&", "") = textOrName OrElse c.Name = textOrName) Then Return c
            Dim inner As Control = Find(c, textOrName)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function
End Module

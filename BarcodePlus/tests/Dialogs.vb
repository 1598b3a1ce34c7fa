''' <summary>
''' Answers the message boxes, input boxes and dialogs that a job opens, as a user would: a timer
''' on the UI thread hands each newly shown window to the test's answer, and records its text.
''' </summary>
Public NotInheritable Class Dialogs
    Implements IDisposable

    Private ReadOnly timer As New Timer With {.Interval = 50}
    Private ReadOnly seen As New HashSet(Of Form)
    Private ReadOnly met As New HashSet(Of Form)
    Public ReadOnly Texts As New List(Of String)

    ''' <param name="answer">Gets each new window; returns True once it has answered it.</param>
    Public Sub New(ByVal answer As Func(Of Form, Boolean))
        For Each f As Form In Application.OpenForms
            seen.Add(f)
        Next
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Visible AndAlso Not seen.Contains(f) Then
                                           If met.Add(f) Then Texts.Add(f.Text & ": " & String.Join(" ", AllControls(f).OfType(Of Label).Select(Function(l) l.Text)) & MessageText(f))
                                           If answer(f) Then seen.Add(f)
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Answers every window by pressing the button whose caption is given.</summary>
    Public Shared Function Pressing(ByVal caption As String) As Dialogs
        Return New Dialogs(Function(f) Press(f, caption))
    End Function

    ''' <summary>
    ''' Answers as a user goes through a job, step by step: each step clicks the button or check
    ''' box of its caption on the window that shows it enabled, after typing the text before a "|"
    ''' into the window's first text box. The click is posted, so it may open a window of its own
    ''' for the next steps; a window closing on a click is left alone.
    ''' </summary>
    Public Shared Function Script(ByVal ParamArray steps As String()) As Dialogs
        Dim todo As New Queue(Of String)(steps)
        Dim posted As Boolean = False
        Return New Dialogs(Function(f)
                               If posted OrElse todo.Count = 0 OrElse f.DialogResult <> DialogResult.None Then Return False
                               Dim parts As String() = todo.Peek().Split("|"c)
                               Dim button = AllControls(f).OfType(Of ButtonBase).FirstOrDefault(Function(b) b.Enabled AndAlso b.Text.Replace("&", "") = parts.Last())
                               If button Is Nothing Then Return False
                               todo.Dequeue()
                               If parts.Length > 1 Then AllControls(f).First(Function(c) TypeOf c Is TextBox OrElse TypeOf c Is ComboBox AndAlso DirectCast(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown).Text = parts(0)
                               posted = True
                               f.BeginInvoke(New Action(Sub()
                                                            posted = False
                                                            If TypeOf button Is CheckBox Then
                                                                DirectCast(button, CheckBox).Checked = Not DirectCast(button, CheckBox).Checked
                                                            Else
                                                                DirectCast(button, Button).PerformClick()
                                                            End If
                                                        End Sub))
                               Return False
                           End Function)
    End Function

    Public Shared Function Press(ByVal f As Form, ByVal caption As String) As Boolean
        Dim button = AllControls(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = caption)
        If button Is Nothing Then Return False
        button.PerformClick()
        Return True
    End Function

    Public Shared Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each child In AllControls(c)
                Yield child
            Next
        Next
    End Function

    ''' <summary>Mono's message box paints its text itself and keeps it in a private field.</summary>
    Private Shared Function MessageText(ByVal f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, "", " " & CStr(field.GetValue(f)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub

End Class

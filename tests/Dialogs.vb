''' <summary>
''' Answers the program's dialogs while a test drives a screen, as a user would: every form that
''' shows is handed once to the test's answer, which clicks its buttons or closes it.
''' </summary>
Friend NotInheritable Class Dialogs
    Implements IDisposable

    Private ReadOnly _timer As New Timer With {.Interval = 50}
    Private ReadOnly _seen As New HashSet(Of Form)
    Public ReadOnly Shown As New List(Of String)

    Public Sub New(ByVal answer As Action(Of Form))
        For Each f As Form In Application.OpenForms
            _seen.Add(f)
        Next
        AddHandler _timer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f.Visible AndAlso _seen.Add(f) Then
                                            Shown.Add(f.GetType().Name & ": " & f.Text)
                                            answer(f)
                                        End If
                                    Next
                                End Sub
        _timer.Start()
    End Sub

    ''' <summary>Clicks the form's button with this name or text.</summary>
    Public Shared Sub Click(ByVal f As Form, ByVal button As String)
        Dim b = f.Controls.Find(button, True).OfType(Of Button).FirstOrDefault()
        If b Is Nothing Then b = All(f).OfType(Of Button).First(Function(x) x.Text.Replace("&", "") = button)
        b.PerformClick()
    End Sub

    ''' <summary>What the form says: a message box's text (Mono's MessageBoxForm keeps it in a field), else its controls' texts.</summary>
    Public Shared Function Says(ByVal f As Form) As String
        Dim message = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If message IsNot Nothing Then Return CStr(message.GetValue(f))
        Return String.Join("|", All(f).Select(Function(c) c.Text))
    End Function

    Private Shared Iterator Function All(ByVal c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grandChild In All(child)
                Yield grandChild
            Next
        Next
    End Function

    ''' <summary>Types the text into the box key by key, as the system hands typed keys to it.</summary>
    Public Shared Sub Type(ByVal box As TextBox, ByVal text As String)
        For Each key In text
            GetType(TextBox).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {Message.Create(box.Handle, &H102, New IntPtr(AscW(key)), IntPtr.Zero)})
        Next
    End Sub

    ''' <summary>Lets the program run until the condition holds (at most ten seconds).</summary>
    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim clock = Stopwatch.StartNew()
        Do Until condition() OrElse clock.ElapsedMilliseconds > 10000
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub
End Class

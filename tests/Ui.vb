Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the tools as a user would: does one thing on a form and answers, in order, each modal
' window that it opens. Mono shows a message box and a file dialog as forms of its own.
Module Ui
    Public ReadOnly LevelNumbers() As String = {"120", "127", "128", "131", "133"}

    ' Runs the action and answers each window it opens: a message box by the text of the button
    ' to click, a file dialog by "file:" and the name to type, or by "Cancel". Returns the
    ' messages shown, in order; a window with no answer left is recorded and dismissed.
    Function Answer(action As Action, ParamArray answers() As String) As List(Of String)
        Dim queue As New Queue(Of String)(answers)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub() AnswerOpenWindow(queue, seen, handled)
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Assert.Empty(queue)
        Return seen
    End Function

    Function Click(form As Form, button As String, ParamArray answers() As String) As List(Of String)
        Return Answer(Sub() DirectCast(Find(form, button), Button).PerformClick(), answers)
    End Function

    Private Sub AnswerOpenWindow(queue As Queue(Of String), seen As List(Of String), handled As HashSet(Of Form))
        Dim window As Form = Nothing
        For Each open As Form In Application.OpenForms
            If open.Modal AndAlso open.Visible AndAlso Not handled.Contains(open) Then window = open
        Next
        If window Is Nothing Then Exit Sub
        handled.Add(window)
        Dim field = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim message As String = If(field Is Nothing, window.Text, CStr(field.GetValue(window)))
        Dim buttons = Controls(window).OfType(Of Button)().ToList()
        If queue.Count = 0 Then
            seen.Add("unanswered: " & message)
            Dim dismiss = If(buttons.FirstOrDefault(Function(b) b.Text = "Cancel"), buttons.Last())
            dismiss.PerformClick()
            Exit Sub
        End If
        seen.Add(message)
        Dim reply As String = queue.Dequeue()
        If reply.StartsWith("file:") Then
            Dim name = Controls(window).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            name.Text = Path.GetFullPath(reply.Substring(5))
            reply = buttons.First(Function(b) b.Text = "Open" OrElse b.Text = "Save").Text
        End If
        buttons.First(Function(b) b.Text = reply).PerformClick()
    End Sub

    Private Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    Function Find(form As Form, name As String) As Control
        Return form.Controls.Find(name, True).Single()
    End Function

    ' Types one character into a box, as the keyboard does.
    Sub Type(box As TextBox, key As Char)
        Dim character = Message.Create(box.Handle, &H102, New IntPtr(AscW(key)), IntPtr.Zero)
        Dim args() As Object = {character}
        GetType(TextBox).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, args)
    End Sub

    ' A new empty working folder for one test; the tools find their headers in it.
    Sub NewWorkingFolder()
        Dim folder = Path.Combine(Path.GetTempPath(), "populous-tools-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
    End Sub

    ' The name under which frmPop and frmScan open a level's header in the working folder.
    Function LevelFile(level As String) As String
        Return "C:\Program Files\Bullfrog\Populous\levels\levl2" & level & ".hdr"
    End Function

    ' Writes the five levels' headers, in the order of LevelNumbers.
    Sub WriteHeaders(headers As Byte()())
        For n = 0 To 4
            File.WriteAllBytes(LevelFile(LevelNumbers(n)), headers(n))
        Next
    End Sub

    Sub AssertHeaders(headers As Byte()())
        For n = 0 To 4
            Assert.Equal(headers(n), File.ReadAllBytes(LevelFile(LevelNumbers(n))))
        Next
    End Sub

    ' A 616-byte header holding every byte value, shifted by the seed so that headers differ.
    Function Header(seed As Integer) As Byte()
        Return Enumerable.Range(0, 616).Select(Function(n) CByte((n * 7 + seed * 31) Mod 256)).ToArray()
    End Function

    Function Show(Of T As {Form, New})() As T
        Dim form As New T()
        form.Show()
        Return form
    End Function
End Module

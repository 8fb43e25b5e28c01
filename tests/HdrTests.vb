' frmHDR, the header editor: Open, Save, Save as, the input rules of its boxes, About and Close.
Public Class HdrTests
    Implements IDisposable

    Private ReadOnly form As frmHDR
    ''' <summary>
    ''' The 616-byte seed-3 test header; the constructor overwrites some of its bytes, and later
    ''' tests compare files against the result.
    ''' </summary>
    Private ReadOnly original() As Byte = Header(3)

    ''' <summary>
    ''' Each test starts in a new empty working folder, with the form shown and level.hdr on disk
    ''' holding the edited bytes, before any button is clicked.
    ''' </summary>
    Public Sub New()
        NewWorkingFolder()
        form = Show(Of frmHDR)()
        Dim name = Text.Encoding.ASCII.GetBytes("MY LEVEL")
        ' Zeroing the 30 bytes from offset 55 pads the name with nulls, which the name box keeps,
        ' hence the TrimEnd of vbNullChar when it is read back.
        Array.Clear(original, 55, 30)
        name.CopyTo(original, 55)
        original(88) = 3
        ' The first combo shows this byte as hex text, so 0x1A must read "1A".
        original(96) = &H1A
        original(97) = 5
        File.WriteAllBytes("level.hdr", original)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Box(name As String) As Control
        Return Find(form, name)
    End Function

    Private Sub Open(file As String)
        ' Open expects exactly two windows, the file dialog by its title and then the success
        ' message, so any extra window fails the assertion.
        Assert.Equal({"Open a new header file", "Header File loaded successfully!"}, Click(form, "btnOpen", "file:" & file, "OK"))
    End Sub

    <Fact>
    Public Sub Open_fills_the_controls_and_Save_without_edits_keeps_every_byte()
        Open("level.hdr")

        Assert.Equal("MY LEVEL", Box("tb4").Text.TrimEnd(vbNullChar))
        Assert.Equal({"3", CStr(original(89)), CStr(original(90)), CStr(original(91)), "1A", "5"},
                     {Box("tb5").Text, Box("tb1").Text, Box("tb2").Text, Box("tb3").Text, Box("cb1").Text, Box("cb2").Text})
        ' Selecting entry 7 fills the two boxes beneath it from the pair at 99 + 2 * 7 = 113 and
        ' 114, two bytes per entry.
        DirectCast(Box("mklb"), ListBox).SelectedIndex = 7
        Assert.Equal({CStr(original(113)), CStr(original(114))}, {Box("mktb1").Text, Box("mktb2").Text})

        ' Save needs no dialog and writes back to the path opened, reported in full.
        Assert.Equal({"File saved to " & Path.GetFullPath("level.hdr") & " successfully!"}, Click(form, "btnSave", "OK"))

        ' With no edits every one of the 616 bytes must match, so Save may not disturb bytes that
        ' no control shows.
        Assert.Equal(original, File.ReadAllBytes("level.hdr"))
    End Sub

    <Fact>
    Public Sub Each_edit_lands_in_its_byte_on_Save()
        ' Byte 96 is set away from 0x1A first, so choosing "1A" later is a real change.
        original(96) = 5
        File.WriteAllBytes("level.hdr", original)
        Open("level.hdr")

        Box("tb4").Text = "NEW NAME"
        Box("tb5").Text = "4"
        Box("tb1").Text = "1"
        Box("tb2").Text = "200"
        Box("tb3").Text = "255"
        DirectCast(Box("cb1"), ComboBox).SelectedItem = "1A"
        DirectCast(Box("cb2"), ComboBox).SelectedItem = "7"
        ' Index 255 is the last entry, whose pair sits at 99 + 2 * 255 = 609 and 610, within the
        ' 616 bytes.
        DirectCast(Box("mklb"), ListBox).SelectedIndex = 255
        Box("mktb1").Text = "17"
        Box("mktb2").Text = "34"
        Click(form, "btnSave", "OK")

        ' Building the expected bytes from a clone leaves original untouched; only the edited
        ' offsets differ.
        Dim expected = DirectCast(original.Clone(), Byte())
        Text.Encoding.ASCII.GetBytes("NEW NAME").CopyTo(expected, 55)
        expected(88) = 4 : expected(89) = 1 : expected(90) = 200 : expected(91) = 255
        expected(96) = &H1A : expected(97) = 7 : expected(609) = 17 : expected(610) = 34
        Assert.Equal(expected, File.ReadAllBytes("level.hdr"))
    End Sub

    <Fact>
    Public Sub Save_as_writes_a_new_header_and_leaves_the_opened_one_as_it_was()
        Open("level.hdr")
        Box("tb1").Text = "9"

        Dim seen = Click(form, "btnSaveAs", "file:copy.hdr", "OK")

        ' Save as asks for a name through a dialog with this title before the message.
        Assert.Equal({"Save your header file", "Header saved to " & Path.GetFullPath("copy.hdr") & " successfully!"}, seen)
        Dim expected = DirectCast(original.Clone(), Byte())
        expected(89) = 9
        Assert.Equal(expected, File.ReadAllBytes("copy.hdr"))
        ' The opened file stays as it was even though tb1 was edited.
        Assert.Equal(original, File.ReadAllBytes("level.hdr"))
    End Sub

    <Fact>
    Public Sub Saving_before_an_Open_and_opening_a_file_of_the_wrong_size_are_refused()
        ' 600 bytes, not 616, so Open rejects the file by its size alone.
        Dim wrong = original.Take(600).ToArray()
        File.WriteAllBytes("wrong.hdr", wrong)

        Assert.Equal({"Error: no header file opened!"}, Click(form, "btnSave", "OK"))
        Assert.Equal({"Error: no header file opened!"}, Click(form, "btnSaveAs", "OK"))
        Assert.Equal({"Open a new header file", "Invalid file, size mismatch!"}, Click(form, "btnOpen", "file:wrong.hdr", "OK"))
        ' A rejected Open leaves the form with no file opened, so Save is still refused.
        Assert.Equal({"Error: no header file opened!"}, Click(form, "btnSave", "OK"))

        Assert.Equal("", Box("tb4").Text)
        Assert.Equal(wrong, File.ReadAllBytes("wrong.hdr"))
        ' Only level.hdr and wrong.hdr exist, so no refused Save wrote a file.
        Assert.Equal(2, Directory.GetFiles(".").Length)
    End Sub

    <Fact>
    Public Sub The_boxes_take_only_numbers_in_their_range_and_refill_an_emptied_box()
        ' Each rule lists a box, the text put into it, the message expected, and the text the box
        ' holds after OK; an emptied tb5 is refilled with 2, its lowest allowed value, other boxes
        ' with 0.
        Dim rules = {({"tb1", "300", "Number too large!", "255"}),
                     ({"tb5", "7", "Number out of range! Choose a number : 2 <= x >= 4", "2"}),
                     ({"tb2", "", "Please input a number!", "0"}),
                     ({"tb5", "", "Please input a number!", "2"}),
                     ({"mktb1", "", "Please input a number between 0 and 255", "0"})}
        For Each rule In rules
            Dim target = Box(rule(0))
            ' Setting Text runs the box's check at once, so its message box opens inside the
            ' action and is answered there.
            Assert.Equal({rule(2)}, Answer(Sub() target.Text = rule(1), "OK"))
            Assert.Equal(rule(3), target.Text)
        Next

        Dim tb3 = DirectCast(Box("tb3"), TextBox)
        ' A letter sent as a character message is refused, so the box still reads "0".
        Type(tb3, "a"c)
        Assert.Equal("0", tb3.Text)
        Type(tb3, "7"c)
        ' Contains rather than Equal, since where the digit lands beside the existing "0" depends
        ' on the caret.
        Assert.Contains("7", tb3.Text)
    End Sub

    <Fact>
    Public Sub Closing_after_an_Open_asks_once_and_Cancel_keeps_the_form_open()
        ' Button1 opens one window, answered with OK.
        Assert.Equal(1, Click(form, "Button1", "OK").Count)
        Open("level.hdr")

        ' Equality of the whole list proves the close asks once, since any further window would be
        ' recorded as unanswered.
        Assert.Equal({"Would you like to save before quitting?"}, Answer(AddressOf form.Close, "Cancel"))

        Assert.False(form.IsDisposed)
        ' btnClose asks its own question; No closes the form without writing, so the file keeps
        ' its bytes.
        Assert.Equal({"Do you wish to save before leaving?"}, Click(form, "btnClose", "No"))
        Assert.True(form.IsDisposed)
        Assert.Equal(original, File.ReadAllBytes("level.hdr"))
    End Sub
End Class

' frmPop, the players changer: its three buttons set byte 88, the player count, of the five headers.
Public Class PopTests
    Implements IDisposable

    Private ReadOnly form As frmPop
    ''' <summary>
    ''' One header per level, seeded 0 to 4 so that no two are alike.
    ''' </summary>
    Private ReadOnly headers()() As Byte = LevelNumbers.Select(Function(level, n) Header(n)).ToArray()

    Public Sub New()
        NewWorkingFolder()
        form = Show(Of frmPop)()
        For Each levelHeader In headers
            ' All counts start at 4, so a level the run skipped still reads 4 and each button's
            ' change is visible.
            levelHeader(88) = 4
        Next
        WriteHeaders(headers)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ' Asserts that each level's header is as written but for byte 88, which holds its player count.
    Private Sub AssertPlayers(ParamArray players() As Byte)
        ' Clones keep the headers field as written, so each call compares against the same base.
        Dim expected = headers.Select(Function(header) DirectCast(header.Clone(), Byte())).ToArray()
        For n = 0 To 4
            expected(n)(88) = players(n)
        Next
        AssertHeaders(expected)
    End Sub

    <Fact>
    Public Sub Each_button_sets_the_player_count_of_all_five_headers()
        Dim done = {"Proceed?", "Level: TWO ON TWO done!", "Level: CRATERS done!", "Level: DEAD SEA done!",
                    "Level: FACE OFF done!", "Level: PRESSURE POINT done!", "Finished!"}
        ' The buttons run one after another on the same files, so btnDef turns the 3s left by btn3
        ' back to 4.
        For Each choice In {New With {.Button = "btn2", .Players = 2}, New With {.Button = "btn3", .Players = 3},
                            New With {.Button = "btnDef", .Players = 4}}
            ' Yes answers "Proceed?", then one OK for each of the five levels and one for
            ' "Finished!", seven answers for seven messages.
            Assert.Equal(done, Click(form, choice.Button, "Yes", "OK", "OK", "OK", "OK", "OK", "OK"))
            Dim p = CByte(choice.Players)
            AssertPlayers(p, p, p, p, p)
        Next
    End Sub

    ' A size of -1 leaves the header missing.
    <Theory>
    <InlineData(615)>
    <InlineData(-1)>
    Public Sub A_header_of_the_wrong_size_or_a_missing_one_stops_the_run_and_the_next_run_starts_at_the_first_level(size As Integer)
        ' Level "128" is the third level, index 2.
        Dim wrong = LevelFile("128")
        File.Delete(wrong)
        ' 615 bytes is one short of 616; for -1 the file stays deleted.
        If size >= 0 Then File.WriteAllBytes(wrong, headers(2).Take(size).ToArray())

        ' The run stops at the third level, so only three OKs are needed and no "Finished!"
        ' appears.
        Dim seen = Click(form, "btn2", "Yes", "OK", "OK", "OK")

        Assert.Equal({"Proceed?", "Level: TWO ON TWO done!", "Level: CRATERS done!",
                      "Invalid HDR File! Aborted Procedure: levl2128.hdr"}, seen)
        Assert.Equal(size >= 0, File.Exists(wrong))
        If size >= 0 Then Assert.Equal(headers(2).Take(size), File.ReadAllBytes(wrong))
        ' Restoring a correct third header lets the next run get past it.
        File.WriteAllBytes(wrong, headers(2))
        AssertPlayers(2, 2, 4, 4, 4)

        ' The next run works through all five levels from the first, six OKs in all.
        Click(form, "btn3", "Yes", "OK", "OK", "OK", "OK", "OK", "OK")

        AssertPlayers(3, 3, 3, 3, 3)
    End Sub

    <Fact>
    Public Sub Answering_No_changes_nothing()
        ' No ends the run at its first question.
        Assert.Equal({"Proceed?"}, Click(form, "btn2", "No"))

        AssertPlayers(4, 4, 4, 4, 4)
    End Sub

    <Fact>
    Public Sub About_shows_the_credits_and_Close_closes_the_form()
        Assert.Equal({"Populous Players Changer BETA" & vbCr & "By Dana Whitfield"}, Click(form, "BTN4", "OK"))

        ' Button1 closes the form, which disposes it as it was shown modeless.
        Click(form, "Button1")

        Assert.True(form.IsDisposed)
    End Sub
End Class

' frmScan, the header restorer: Scan, Restore, About and Close on five headers in a working folder.
Public Class ScanTests
    Implements IDisposable

    Private ReadOnly form As frmScan

    Public Sub New()
        NewWorkingFolder()
        form = Show(Of frmScan)()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ' Five headers whose checked bytes 00, 01, 02, 04 and 05 hold the expected values.
    Private Shared Function CleanHeaders() As Byte()()
        ' Each level's header is built from its own seed before the checked bytes are set.
        Return LevelNumbers.Select(Function(level, n) Restored(Header(n))).ToArray()
    End Function

    Private Shared Function Restored(header As Byte()) As Byte()
        ' Only offsets 0, 1, 2, 4 and 5 are set; offset 3 keeps its seeded value because Scan does
        ' not check it.
        Dim copy = DirectCast(header.Clone(), Byte())
        copy(0) = &H3C : copy(1) = &HD7 : copy(2) = &HC3 : copy(4) = &H9F : copy(5) = &H1
        Return copy
    End Function

    Private Function Report() As String()
        ' The report is split into lines with the blanks dropped, so line breaks of either kind
        ' don't matter.
        Return Find(form, "errorbox").Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub Scan_reports_each_checked_byte_that_differs_per_level()
        Dim headers = CleanHeaders()
        headers(0)(0) = &H10
        headers(1)(1) = &H20
        headers(2)(2) = &H30
        headers(3)(4) = &H40
        headers(3)(5) = &H50
        ' Offset 3 is not checked, so the fifth level gets no entry in the report.
        headers(4)(3) = &H77
        WriteHeaders(headers)

        Assert.Equal({"Finished!"}, Click(form, "Button1", "OK"))

        ' Offsets 0 to 2 are reported as spells and 4 to 5 as buildings, each as two hex digits; a
        ' level with two bad bytes gets one entry per byte.
        Assert.Equal({
            "Header error: TWO ON TWO, some spells not enabled.", "10 should be: 3C (OFFSET: 00)",
            "Header error: CRATERS, some spells not enabled.", "20 should be: D7 (OFFSET: 01)",
            "Header error: DEAD SEA, some spells not enabled.", "30 should be: C3 (OFFSET: 02)",
            "Header error: FACE OFF, some buildings not enabled.", "40 should be: 9F (OFFSET: 04)",
            "Header error: FACE OFF, some buildings not enabled.", "50 should be: 01 (OFFSET: 05)"}, Report())
        ' Scan only reads, so every file stays as written.
        AssertHeaders(headers)
    End Sub

    <Fact>
    Public Sub Scan_of_a_clean_set_reports_no_problems()
        WriteHeaders(CleanHeaders())

        Click(form, "Button1", "OK")

        Assert.StartsWith("No Problems with default 4 player levels' header settings", Find(form, "errorbox").Text)
    End Sub

    <Fact>
    Public Sub Scan_reports_a_header_of_the_wrong_size_as_invalid()
        Dim headers = CleanHeaders()
        ' The third header, cut to 600 bytes, is reported only as a size error, and the clean
        ' levels add nothing.
        headers(2) = headers(2).Take(600).ToArray()
        WriteHeaders(headers)

        Click(form, "Button1", "OK")

        Assert.Equal({"Header Invalid: DEAD SEA", vbTab & "Details: Size wrong"}, Report())
        AssertHeaders(headers)
    End Sub

    <Fact>
    Public Sub Restore_before_any_scan_is_refused_and_changes_nothing()
        Dim headers = LevelNumbers.Select(Function(level, n) Header(n)).ToArray()
        WriteHeaders(headers)

        ' Restore is refused until a scan has run.
        Assert.Equal({"Please scan headers for errors first!"}, Click(form, "Button2", "OK"))

        AssertHeaders(headers)
    End Sub

    <Fact>
    Public Sub Restore_after_a_scan_writes_the_expected_bytes_into_the_flagged_levels_only()
        Dim headers = CleanHeaders()
        ' Seed 40 gives offset 0 the value (0 * 7 + 40 * 31) mod 256 = 216, not 0x3C, so the first
        ' level is flagged.
        headers(0) = Header(40)
        headers(1)(5) = &H0
        headers(3)(2) = &HFF
        ' Offset 3 is unchecked, so the fifth level stays unflagged though changed.
        headers(4)(3) = &H12
        WriteHeaders(headers)
        Click(form, "Button1", "OK")

        ' Yes to "Proceed?", then one OK per fixed level and one for "Finished!".
        Dim seen = Click(form, "Button2", "Yes", "OK", "OK", "OK", "OK")

        Assert.Equal({"Proceed?", "TWO ON TWO fixed!", "CRATERS fixed!", "FACE OFF fixed!", "Finished!"}, seen)
        ' Restored rewrites only the checked bytes of flagged levels; the third and fifth files
        ' keep every byte.
        AssertHeaders({Restored(headers(0)), Restored(headers(1)), headers(2), Restored(headers(3)), headers(4)})
    End Sub

    <Fact>
    Public Sub About_shows_the_credits_and_Close_closes_the_form()
        Assert.Equal({"Populous Header Restorer BETA" & vbCr & "By Example Author"}, Click(form, "BTN4", "OK"))

        ' Button3 closes and disposes the form.
        Click(form, "Button3")

        Assert.True(form.IsDisposed)
    End Sub
End Class

''' <summary>
''' Checks and repairs five fixed level header files in one folder, each expected to be 616 bytes
''' long. Scan_hfile reads each file, compares five single bytes with the values held in b1, b2, b3,
''' b5 and b6, and reports mismatches in errorbox. It also records them in the shared offsets flag
''' array. update_headers then opens each file again, overwrites only the flagged bytes and writes
''' the whole buffer back. Button2 runs an update only after a scan has set scanned, unless errorbox
''' holds one particular text, which forces every flag on; pb1 advances 20 per file, reaching 100
''' after five.
''' </summary>
Public Class frmScan
    ''' <summary>
    ''' Each array's first element is the decimal value a header byte must hold, at the 1-based
    ''' position matching the name: b1 is position 1 and b5 is position 5. For example "60" becomes
    ''' Chr(60), which the scan report shows in hex as 3C.
    ''' </summary>
    Private b1() As String = {"60", "0"}
    Private b2() As String = {"215", "0"}
    Private b3() As String = {"195", "0"}
    Private b5() As String = {"159", "0"}
    Private b6() As String = {"1", "0"}
    ''' <summary>
    ''' There are 30 flag slots, shared by the scan and the update. Slot n (0 to 4) marks level n as
    ''' needing a fix, and slots n+5 to n+9 mark which of its five bytes differ; for level 2 these
    ''' are slots 7 to 11.
    ''' </summary>
    Dim offsets(29, 0) As Boolean
    Dim scanned As Boolean = False
    Dim noneed As Boolean = False
    Dim hfile As String
    Dim MyFilePath As String = "C:\Program Files\Bullfrog\Populous\levels"
    Dim myFile As String
    ''' <summary>
    ''' update_headers uses i as its loop counter and i2 as its level index. i2 must be 0 when
    ''' update_headers starts, so each of its exit paths resets it.
    ''' </summary>
    Dim i As Integer
    Dim i2 As Integer = 0
    Dim i3 As Integer = 1
    Dim player As Integer = 2

    ''' <summary>
    ''' These are parallel arrays: level_array(n) supplies the digits in the file name
    ''' levl2&lt;digits&gt;.hdr, and level_name(n) supplies the label used in messages.
    ''' </summary>
    Dim level_array() As String = {"120", "127", "128", "131", "133"}
    Dim level_name() As String = {"TWO ON TWO", "CRATERS", "DEAD SEA", "FACE OFF", "PRESSURE POINT"}
    ''' <summary>
    ''' Rewrites each header in level order after a Yes answer. The field i runs from 1 to 5 while
    ''' i2 runs from 0 to 4, so level n reads offsets(n) and offsets(n+5) to offsets(n+9), the same
    ''' slots Scan_hfile wrote.
    ''' </summary>
    Public Sub update_headers()
        Dim result As DialogResult = MessageBox.Show("Proceed?", "Question", _
             MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.No Then
            Exit Sub
        End If
        For i = 1 To 5
            ' FileGet into a string reads as many bytes as the string is long, so the 616 NUL
            ' characters make it read the whole header.
            Dim Buffer As String = New String(Chr(0), 616)
            myFile = MyFilePath & "\levl2" & level_array(i2) & ".hdr"
            Dim info As New System.IO.FileInfo(myFile)
            Dim file_size As Long = If(info.Exists, info.Length, 0)
            ' A missing file or a wrong size stops the whole run at this file. Files before it have
            ' already been rewritten.
            If file_size <> 616 Then
                MsgBox("Invalid HDR File! Aborted Procedure: levl2" & level_array(i2) & ".hdr")
                pb1.Value = 0
                i2 = 0
                Exit Sub
            End If

            FileOpen(2, myFile, OpenMode.Binary)
            FileGet(2, Buffer, 1)

            ' Each byte flag that is set replaces one character in place through Mid. Position 4
            ' is neither checked by the scan nor written here.
            If offsets(i - 1, 0) = True Then
                If offsets(i + 4, 0) = True Then
                    Mid(Buffer, 1, 1) = Chr(CInt(b1(0)))
                End If
                If offsets(i + 5, 0) = True Then
                    Mid(Buffer, 2, 1) = Chr(CInt(b2(0)))
                End If
                If offsets(i + 6, 0) = True Then
                    Mid(Buffer, 3, 1) = Chr(CInt(b3(0)))
                End If
                If offsets(i + 7, 0) = True Then
                    Mid(Buffer, 5, 1) = Chr(CInt(b5(0)))
                End If
                If offsets(i + 8, 0) = True Then
                    Mid(Buffer, 6, 1) = Chr(CInt(b6(0)))
                End If
            End If

            If offsets(i - 1, 0) = True Then
                errorbox.Text = errorbox.Text & "Fixed : " & level_name(i - 1) & vbCr
                MsgBox(level_name(i - 1) & " fixed!")
            End If
            ' The whole buffer is written back at position 1 whether or not any byte changed, so
            ' an unflagged file is rewritten with its own contents.
            FilePut(2, Buffer, 1)
            FileClose(2)
            i2 = i2 + 1
            pb1.Increment(20)
        Next


        ' After a For loop completes, its counter is one past the end, so i = 6 means all five
        ' files were processed.
        If i = 6 Then

            i2 = 0
            MsgBox("Finished!")
            pb1.Value = 0
        End If
    End Sub
    ''' <summary>
    ''' Reads each header and builds a report of size or byte mismatches, setting the offsets flags
    ''' that update_headers later acts on. The local i2 shadows the field, while the loop counter is
    ''' still the shared field i.
    ''' </summary>
    Public Sub Scan_hfile()

        Dim errorstr As String = "Details: Size wrong"
        Dim errors As String = ""
        Dim i2 As Integer = 0
        Dim InvalidHdr As Boolean = False
        ' Each scan flags only what it finds itself.
        ReDim offsets(29, 0)

        For i = 1 To 5

            Dim Buffer As String = New String(Chr(0), 616)
            ' InvalidHdr is reset for each file, so one bad size does not skip the byte checks of
            ' the levels after it.
            If InvalidHdr = True Then InvalidHdr = False
            Dim myFile As String = MyFilePath & "\levl2" & level_array(i2) & ".hdr"
            Dim info As New System.IO.FileInfo(myFile)
            ' A missing file is not opened, as that would create it, and counts as the wrong size.
            Dim file_size As Long = If(info.Exists, info.Length, 0)
            If info.Exists Then
                FileOpen(1, myFile, OpenMode.Binary)
                FileGet(1, Buffer, 1)
            End If
            If file_size <> 616 Then
                errors = errors & "Header Invalid: " & level_name(i2) & vbCr & vbTab & errorstr
                InvalidHdr = True
            End If
            ' Byte checks run only on a 616-byte file. Hex(Asc(...)) shows the byte's current
            ' value beside its expected hex value.
            If InvalidHdr = False Then
                If Mid(Buffer, 1, 1) <> Chr(CInt(b1(0))) Then
                    errors = errors & "Header error: " & level_name(i2) & ", some spells not enabled." & vbCr & Hex(Asc(Mid(Buffer, 1, 1))) & " should be: 3C (OFFSET: 00)" & vbCr
                    offsets(i2 + 5, 0) = True
                    offsets(i2, 0) = True
                End If
                If Mid(Buffer, 2, 1) <> Chr(CInt(b2(0))) Then
                    errors = errors & "Header error: " & level_name(i2) & ", some spells not enabled." & vbCr & Hex(Asc(Mid(Buffer, 2, 1))) & " should be: D7 (OFFSET: 01)" & vbCr
                    offsets(i2 + 6, 0) = True
                    offsets(i2, 0) = True
                End If
                If Mid(Buffer, 3, 1) <> Chr(CInt(b3(0))) Then
                    errors = errors & "Header error: " & level_name(i2) & ", some spells not enabled." & vbCr & Hex(Asc(Mid(Buffer, 3, 1))) & " should be: C3 (OFFSET: 02)" & vbCr
                    offsets(i2 + 7, 0) = True
                    offsets(i2, 0) = True
                End If

                If Mid(Buffer, 5, 1) <> Chr(CInt(b5(0))) Then
                    errors = errors & "Header error: " & level_name(i2) & ", some buildings not enabled." & vbCr & Hex(Asc(Mid(Buffer, 5, 1))) & " should be: 9F (OFFSET: 04)" & vbCr
                    offsets(i2 + 8, 0) = True
                    offsets(i2, 0) = True
                End If


                If Mid(Buffer, 6, 1) <> Chr(CInt(b6(0))) Then
                    errors = errors & "Header error: " & level_name(i2) & ", some buildings not enabled." & vbCr & Hex(Asc(Mid(Buffer, 6, 1))) & " should be: 01 (OFFSET: 05)" & vbCr
                    offsets(i2 + 9, 0) = True
                    offsets(i2, 0) = True
                End If
            End If
            i2 = i2 + 1
            FileClose(1)
            pb1.Increment(20)
        Next
        ' The loop always leaves i2 at 5, so this block always runs and marks the scan as done.
        If i2 = 5 Then
            i2 = 0
            errorbox.Text = errors
            MsgBox("Finished!", MsgBoxStyle.Information, Nothing)

            pb1.Value = 0
            scanned = True
        End If
        If scanned Then
            Dim j As Integer = 0
            ' This local i shadows the field. It counts flags 0..28; only a count of zero with
            ' nothing reported gives the No Problems text.
            For i As Integer = 1 To 29

                If offsets(i - 1, 0) = True Then
                    j = j + 1
                End If
            Next
            If j = 0 And errors = "" Then
                errorbox.Text = "No Problems with default 4 player levels' header settings, all seem to conform with general online restrictions"
            End If
        End If
    End Sub

    ''' <summary>
    ''' btnDef, btn2 and btn3 differ only in the player value they set before running the same
    ''' update.
    ''' </summary>
    Private Sub btnDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        player = 4
        Call update_headers()

    End Sub


    Private Sub BTN4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN4.Click
        MessageBox.Show("Populous Header Restorer BETA" & vbCr & "By Example Author", _
         "About", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pb1.Increment(20)

    End Sub


    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        player = 2
        Call update_headers()
    End Sub


    Private Sub btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        player = 3
        Call update_headers()
    End Sub


    ''' <summary>
    ''' Runs a scan; its flags and the scanned field gate the update in Button2.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Scan_hfile()
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' When errorbox holds exactly this text, all 30 flags are set. Every checked byte of every
        ' header is then rewritten, whatever a scan found, including in files that already
        ' matched.
        If errorbox.Text = "PASSWORD_PLACEHOLDER" Then
            offsets(0, 0) = True
            offsets(1, 0) = True
            offsets(2, 0) = True
            offsets(3, 0) = True
            offsets(4, 0) = True
            offsets(5, 0) = True
            offsets(6, 0) = True
            offsets(7, 0) = True
            offsets(8, 0) = True
            offsets(9, 0) = True
            offsets(10, 0) = True
            offsets(11, 0) = True
            offsets(12, 0) = True
            offsets(13, 0) = True
            offsets(14, 0) = True
            offsets(15, 0) = True
            offsets(16, 0) = True
            offsets(17, 0) = True
            offsets(18, 0) = True
            offsets(19, 0) = True
            offsets(20, 0) = True
            offsets(21, 0) = True
            offsets(22, 0) = True
            offsets(23, 0) = True
            offsets(24, 0) = True
            offsets(25, 0) = True
            offsets(26, 0) = True
            offsets(27, 0) = True
            offsets(28, 0) = True
            offsets(29, 0) = True
            errorbox.Text = errorbox.Text & " ... password accepted!" & vbCr
            Call update_headers()
            ' This note is appended after update_headers returns, even when the user answered No
            ' to its question.
            errorbox.Text = errorbox.Text & vbCr & "Note: procedure forced, errors could be present in header files if they're not checked correctly!"
            Exit Sub
        End If
        ' Outside the forced path, an update needs a prior scan so that the flags reflect the
        ' files.
        If Not scanned Then
            MsgBox("Please scan headers for errors first!", MsgBoxStyle.Exclamation, Nothing)
            Exit Sub
        End If

        Call update_headers()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class

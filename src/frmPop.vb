' Rewrites one byte in each of five fixed level header files so they all hold the player value
' picked by a button. Each button sets the shared player field, then calls update_headers. That
' routine walks level_array and level_name together through the i2 index, checks each file,
' patches it and moves the progress bar. The i2 index is form state, so it is reset to 0 after a
' finished or aborted run.
Imports System.IO
Public Class frmPop

    Private hfile As String
    Dim MyFilePath As String = "C:\Program Files\Bullfrog\Populous\levels"
    Private myFile As String
    Private i As Integer 'loop counter
    Private i2 As Integer = 0
    Private i3 As Integer = 1 'hdr offset
    Private player As Integer = 2 'tag number
    Dim level_array() As String = {"120", "127", "128", "131", "133"}
    Dim level_name() As String = {"TWO ON TWO", "CRATERS", "DEAD SEA", "FACE OFF", "PRESSURE POINT"}
    'Byte 89 at hdr file

    Sub update_headers()
        Dim Response As DialogResult
        Response = MessageBox.Show("Proceed?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If (Response = DialogResult.No) Then
            Exit Sub 'do nothing
        End If
        For i = 1 To 5 'amount of files to change
            Dim content As String
            ' A 616-character buffer makes FileGet read the whole header into the string.
            content = New String(vbNullChar, 616) 'represents header size (always 616 on fe)
            myFile = MyFilePath + "\levl2" + level_array(i2) + ".hdr" 'opens in order of player size
            'check hdr length; a missing file counts as length 0
            Dim fi As New FileInfo(myFile)
            Dim size As Long = If(fi.Exists, fi.Length, 0)
            ' The first bad file stops the run, but files already patched before it stay changed.
            If size <> 616 Then 'not a hdr
                MsgBox("Invalid HDR File! Aborted Procedure: levl2" + level_array(i2) + ".hdr")
                pb1.Value = 0
                i2 = 0 'reset counter
                Exit Sub
            End If


            FileOpen(1, myFile, OpenMode.Binary)
            FileGet(1, content)
            ' Mid counts from 1, so this replaces file byte offset 88; with player 4 it writes
            ' character code 4.
            Mid(content, 89, 1) = Chr(player)
            ' Writing from position 1 puts the whole patched buffer back over the original bytes.
            FilePut(1, content, 1)
            FileClose(1)
            MsgBox("Level: " + level_name(i2) + " done!")
            i2 = i2 + 1
            ' Five files at 20 each fill the bar to 100.
            pb1.Increment(20)

        Next
        ' i is 6 only when the loop ran through all five files, because the abort path exits
        ' before this check.
        If i = 6 Then
            i2 = 0 'reset counter
            MsgBox("Finished!")
            pb1.Value = 0
        End If


    End Sub


    Private Sub btnDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDef.Click
        ' btnDef writes 4, btn2 writes 2 and btn3 writes 3.
        player = 4
        Call update_headers()


    End Sub

    Private Sub BTN4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN4.Click
        MessageBox.Show("Populous Players Changer BETA" + Chr(13) + "By Dana Whitfield", "About", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pb1.Increment(20)

    End Sub

    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        player = 2
        Call update_headers()

    End Sub

    Private Sub btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3.Click
        player = 3
        Call update_headers()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub
End Class

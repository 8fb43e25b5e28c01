Public Class frmHDR


    Private myFile As String
    Private myFilePath As String = "C:\Program Files\Bullfrog\Populous\levels"
    Private firstClick As Boolean = False

    'Header File
    Dim hfile As String = New String(Chr(0), 616)

    'Markers
    Dim markers(256, 2) As String

    ''' <summary>
    ''' hfile must stay exactly 616 characters. FileGet fills as many bytes as the string already
    ''' holds, and the Mid statement below replaces characters in place without changing the length.
    ''' </summary>
    Sub LoadStuff()
        'Loads the header file into their proper locations after file is loaded.

        Dim redScript As String
        Dim yellowScript As String
        Dim greenScript As String
        Dim x As Integer
        Dim pos As Integer
        ' Marker data starts at position 100 of hfile, which uses 1-based Mid positions.
        pos = 100

        Dim name As String 'Level Name
        Dim players As String 'Player Number
        Dim landscape As String
        Dim treeStyle As String


        'Populates value for stuff that gets converted from ASCII to 
        'normal numbers

        redScript = Asc(Mid(hfile, 90, 1))
        yellowScript = Asc(Mid(hfile, 91, 1))
        greenScript = Asc(Mid(hfile, 92, 1))
        players = Asc(Mid(hfile, 89, 1))
        ' The level name is 30 bytes starting at position 56.
        name = Mid(hfile, 56, 30)
        landscape = Hex(Asc(Mid(hfile, 97, 1)))
        treeStyle = Asc(Mid(hfile, 98, 1))

        'Goes into marker array, converts and then stores the value that was 
        'Read from the header file

        For x = 1 To 256
            ' Marker x occupies positions 100 + 2*(x-1) and the byte after it. Marker 1 is at 100
            ' and 101, marker 256 is at 610 and 611.
            markers(x, 1) = Asc(Mid(hfile, pos, 1))
            markers(x, 2) = Asc(Mid(hfile, pos + 1, 1))
            pos = pos + 2
        Next

        'Puts the values into the textboxes and combo boxes
        tb1.Text = redScript
        tb2.Text = yellowScript
        tb3.Text = greenScript
        tb4.Text = "" 'Level Name

        'Populates the Level Name textbox

        For x = 1 To 30
            tb4.Text = tb4.Text & Mid(name, x, 1)
        Next

        tb5.Text = players 'Player Number
        ' On a DropDownList, setting Text selects the matching item only when that text appears in
        ' the list.
        cb1.Text = landscape
        cb2.Text = treeStyle
    End Sub

    Sub GetStuff()
        'Gets the values from the controls and puts them into the right
        'Positions in the hfile variable

        'HEADER FILE POSITIONS
        '90 - Red AI script
        '91 - Yellow AI script
        '92 - Green AI script
        '100 - Marker Values (up until 611)
        '1 - 3 - ??? (In terms of hfile variable, that's 2 more)
        '3 - Tree ??
        '56-85 Level Name
        '97 - Landscape
        '98 - Tree style

        Dim x As Integer
        Dim pos As Integer
        pos = 100


        'Assigns values from control to appropriate positions
        Mid(hfile, 90, 1) = Chr(tb1.Text)
        Mid(hfile, 91, 1) = Chr(tb2.Text)
        Mid(hfile, 92, 1) = Chr(tb3.Text)

        ' The Mid statement writes at most 30 characters from position 56, where LoadStuff reads
        ' the name. A shorter name overwrites only its own length, and the remaining bytes keep
        ' their previous content.
        Mid(hfile, 56, 30) = tb4.Text
        Mid(hfile, 89, 1) = Chr(tb5.Text) 'Player Number

        'Copies array into hfile
        For x = 1 To 256
            ' This is the inverse of the read loop in LoadStuff. Each stored value must be 0 to
            ' 255 so that Chr gives back one byte.
            Mid(hfile, pos, 1) = Chr(markers(x, 1))
            Mid(hfile, pos + 1, 1) = Chr(markers(x, 2))
            pos = pos + 2
        Next

        ' These arrays must list the same items, in the same order, as cb1 and cb2, because the
        ' lookup goes by SelectedIndex.
        Dim landscape() As String = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F", _
        "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "1A", "1B", "1C", "1D", "1E", "1F", "20", "21", "22", "23", "24"}
        Dim treeStyle() As String = {"0", "2", "3", "4", "5", "6", "7"}

        Mid(hfile, 97, 1) = Chr("&H" & landscape(cb1.SelectedIndex))
        Mid(hfile, 98, 1) = Chr(treeStyle(cb2.SelectedIndex))

    End Sub

    Function saveFile() As DialogResult
        'Saves a file
        Dim saveD As DialogResult 'Variable to check what button user pressed
        Dim save As New SaveFileDialog 'Create a new save dialog

        'File-related stuff
        save.Title = "Save your header file"
        save.InitialDirectory = myFilePath
        save.DefaultExt = ".hdr"
        save.Filter = "Header Files (levl20**.hdr)|levl20**.hdr|Header Files (*.hdr)|*.hdr"
        saveD = save.ShowDialog 'Gets the save dialog
        If saveD <> DialogResult.Cancel Then 'If the user doesn't click cancel
            ' Each opener uses its own file number: 1 for open, 2 for save as, 3 for save.
            GetStuff() 'Save data and put it into the file
            ' Binary mode does not truncate an existing file, so a longer one is deleted first.
            System.IO.File.Delete(save.FileName)
            FileOpen(2, save.FileName, OpenMode.Binary) 'Open the file
            ' Writes all 616 characters starting at byte 1.
            FilePut(2, hfile, 1) 'Write the file
            FileClose(2) 'Close the file
            MsgBox("Header saved to " & save.FileName & " successfully!") 'Print that it saved
        End If
        Return saveD
    End Function


    Sub openFile()
        'Opens a file
        Dim openD As DialogResult 'Variable to check what button user pressed
        Dim open As New OpenFileDialog
        open.Title = "Open a new header file"
        open.InitialDirectory = myFilePath
        open.DefaultExt = ".hdr"
        open.Filter = "Header Files (levl20**.hdr)|levl20**.hdr|Header Files (*.hdr)|*.hdr"
        openD = open.ShowDialog
        If openD <> DialogResult.Cancel Then
            'If the user like you know, clicks open instead of cancel
            myFile = open.FileName
            Dim fi As New System.IO.FileInfo(myFile)
            Dim size As Long = fi.Length()
            FileOpen(1, myFile, OpenMode.Binary)
            'Checks the file size to see if it's correct
            '616 bytes is the correct header file size. It's not?
            'Then this isn't a header file!
            If size <> 616 Then
                FileClose(1)
                MsgBox("Invalid file, size mismatch!")
            Else
                'The file is the right size, load it
                '4 * 154  = 616
                FileGet(1, hfile, 1) 'Gets the string
                FileClose(1)
                LoadStuff() 'Load the file into the resources
                MsgBox("Header File loaded successfully!")
                ' This is set only after a successful load. It gates saving, the marker list, and
                ' the save prompts.
                firstClick = True
                'Variable lets the program know that the user DID open a file
                'It was originally meant for a "you can't do X unless you do "
                'Y style things
                ' Fills the marker boxes from the loaded file for the marker already selected.
                mklb_SelectedIndexChanged(mklb, EventArgs.Empty)
            End If
        End If

    End Sub



    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        'Open
        Dim quest As DialogResult
        If firstClick Then
            'If firstClick is true then the user DID open something
            quest = MessageBox.Show("Do you wish to save before opening a new header?", "Question", _
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            'Ask to save first
            If quest = Windows.Forms.DialogResult.Yes Then
                'Save then load
                saveFile()
                ' If the save dialog is cancelled, opening still goes ahead.
                openFile()
            Else
                'Don't save, just load
                openFile()
            End If
        Else
            'User didn't open anything, simply open a file
            openFile()
        End If
    End Sub

    Private Sub btnSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAs.Click
        'Save as
        If firstClick = False Then
            'Didn't open a file
            MsgBox("Error: no header file opened!")
            Exit Sub
        End If
        saveFile() 'If opened a file, then save
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'Saves (silently opens file and saves)
        If firstClick = False Then
            'Didn't open a file
            MsgBox("Error: no header file opened!")
            Exit Sub
        End If

        GetStuff()
        FileOpen(3, myFile, OpenMode.Binary)
        ' Writes back to the path of the last successful open, without showing a dialog.
        FilePut(3, hfile, 1)
        FileClose(3)
        MsgBox("File saved to " & myFile & " successfully!")
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'Closes the program
        Dim quest As DialogResult
        If firstClick Then
            'If opened a file
            quest = MessageBox.Show("Do you wish to save before leaving?", "Question", _
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            'Ask to save
            If quest <> Windows.Forms.DialogResult.No Then
                'If they click yes then save, then exit
                ' Cancelling the Save As dialog keeps the form open.
                If saveFile() = Windows.Forms.DialogResult.Cancel Then Exit Sub
                ' Me.Close raises FormClosing, which asks its own Yes/No/Cancel question only
                ' while firstClick is set, so it is cleared once this question is answered.
                firstClick = False
                Me.Close()
            Else
                'No save, just close
                firstClick = False
                Me.Close()
            End If
        Else
            'No data has been modified, simply exit
            Me.Close()
        End If
    End Sub

    'Below are to prevent wrong values from being inputted

    Private Sub TB1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb1.TextChanged
        If tb1.Text.Length = 0 Then
            MsgBox("Please input a number!")
            ' Assigning Text here raises this event again, so the check below then runs on "0".
            tb1.Text = "0"
        End If
        If CInt(tb1.Text) > 255 Then
            MsgBox("Number too large!")
            tb1.Text = 255
        End If
    End Sub


    Private Sub TB1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb1.KeyPress
        ' Backspace and character 127 pass through. Any other key that IsNumeric rejects has its
        ' KeyChar replaced.
        If e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(127) Then
        ElseIf IsNumeric(e.KeyChar) = False Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub tb2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb2.TextChanged
        If tb2.Text.Length = 0 Then
            MsgBox("Please input a number!")
            tb2.Text = "0"
        End If
        If CInt(tb2.Text) > 255 Then
            MsgBox("Number too large!")
            tb2.Text = 255
        End If
    End Sub

    Private Sub tb2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb2.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(127) Then
        ElseIf IsNumeric(e.KeyChar) = False Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub tb3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb3.TextChanged
        If tb3.Text.Length = 0 Then
            MsgBox("Please input a number!")
            tb3.Text = "0"
        End If
        If CInt(tb3.Text) > 255 Then
            MsgBox("Number too large!")
            tb3.Text = 255
        End If
    End Sub

    Private Sub tb3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb3.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(127) Then
        ElseIf IsNumeric(e.KeyChar) = False Then
            e.KeyChar = ""
        End If

    End Sub


    Private Sub tb5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb5.TextChanged
        If tb5.Text.Length = 0 Then
            MsgBox("Please input a number!")
            tb5.Text = "2"
        End If
        ' The player count must be 2, 3 or 4. Empty or out-of-range input resets it to 2.
        If CInt(tb5.Text) > 4 Or CInt(tb5.Text) < 2 Then
            MsgBox("Number out of range! Choose a number : 2 <= x >= 4")
            tb5.Text = "2"
        End If
    End Sub

    Private Sub tb5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb5.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(127) Then

        ElseIf IsNumeric(e.KeyChar) = False Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub mklb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mklb.SelectedIndexChanged
        If firstClick = False Then
            ' This stops frmMain_Load, which selects index 0, from filling the marker boxes before
            ' any file is loaded.
            Exit Sub
        End If
        mklbl.Text = "Marker : " + CStr(mklb.SelectedIndex)

        ' The marker array is 1-based, so list index 0 maps to row 1. Setting these Text values
        ' raises the TextChanged handlers, which write the same values back into the newly
        ' selected row.
        mktb1.Text = markers(mklb.SelectedIndex + 1, 1)
        mktb2.Text = markers(mklb.SelectedIndex + 1, 2)
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mklb.SelectedIndex = 0
        cb1.Text = 0
        cb2.Text = 0
    End Sub

    Private Sub mktb1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mktb1.TextChanged
        ' The raw text is stored before it is checked. Assigning a corrected Text below raises
        ' this event again, which then stores the corrected value.
        markers(mklb.SelectedIndex + 1, 1) = mktb1.Text
        If mktb1.Text = "" Then
            mktb1.Text = 0
            MsgBox("Please input a number between 0 and 255")
        End If
        If CInt(mktb1.Text) > 255 Then
            MsgBox("Number too large!")
            mktb1.Text = 255
        End If
    End Sub

    Private Sub mktb2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mktb2.TextChanged
        markers(mklb.SelectedIndex + 1, 2) = mktb2.Text
        If mktb2.Text = "" Then
            mktb2.Text = 0
            MsgBox("Please input a number between 0 and 255")
        End If
        If CInt(mktb2.Text) > 255 Then
            MsgBox("Number too large!")
            mktb2.Text = 255
        End If
    End Sub

    Private Sub mktb1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mktb1.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(127) Then
        ElseIf IsNumeric(e.KeyChar) = False Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub mktb2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mktb2.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(127) Then
        ElseIf IsNumeric(e.KeyChar) = False Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If firstClick = True Then
            Dim closeb As DialogResult
            closeb = MessageBox.Show("Would you like to save before quitting?", "Question", _
                       MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
            If closeb = Windows.Forms.DialogResult.Yes Then
                ' Yes saves through the Save As dialog; cancelling that dialog keeps the form open.
                If saveFile() = Windows.Forms.DialogResult.Cancel Then e.Cancel = True
            End If
            If closeb = Windows.Forms.DialogResult.Cancel Then
                ' Cancel keeps the form open.
                e.Cancel = True
            End If
            If closeb = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        'About box with credits and all
        MessageBox.Show("Header Editor with Marker editor by Alex Sample" & vbCr & "Version: Beta" & vbCr & "Not to be distributed" & vbCr & "Copyright Sample Studio", "About Header Editor", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class

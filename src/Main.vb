Option Strict Off
Option Explicit On
Friend Class Main
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs the whole shred on the UI thread: confirm, check the file, overwrite it once per pass,
    ''' rename it to a random unused name, then delete it. The form only repaints where Refresh is
    ''' called.
    ''' </summary>
    Private Sub ShredButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ShredButton.Click
        Dim usermessage As String
        Dim filename As String
        Dim filedir As String
        Dim probe As String
        Dim nametaken As Integer
        Dim shreds As Integer
        Dim passnum As Integer
        Dim percentperchar As Object
        Dim charnum As Object
        Dim progress As Object
        Dim shredvalue As String
        Dim exp As String
        Dim charcount As Object
        Dim namechar As Integer
        Dim shredfile As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(filetoshred.Text)

        'Get file info
        filedir = shredfile.DirectoryName
        filename = shredfile.Name

        'Check there is something to shred
        If filetoshred.Text = "" Then
            MsgBox("Nothing to Shred!" & vbLf & vbLf & "You must select a file before attempting to shred", MsgBoxStyle.Exclamation, "ShredIT")
        Else

            'Get file, again wot
            probe = Dir(filetoshred.Text, FileAttribute.Normal)

            'Confirm with user that they are sure about deleting
            exp = "You are about to shred: " & filename & vbLf & vbLf & "Are you sure you wish to shred this file?"
            ' Only Yes goes on. Closing the box or answering No leaves the wizard on the
            ' confirmation screen.
            Select Case MsgBox(exp, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ShredIT")

                Case MsgBoxResult.Yes
                Case Else
                    Exit Sub
            End Select

            'Screen changes
            titletext.Visible = False
            Back2.Visible = False
            NormalTitle.Visible = True
            NormalTitle.Text = "Shredding Progress"
            SummaryBox1.Visible = False
            warning.Visible = False
            ShredButton.Enabled = False
            shredprogressstatus.Visible = True
            pb.Visible = True
            pb.Value = 0
            ' The handler holds the UI thread until it returns, so the new screen only shows
            ' because of this repaint.
            Refresh()

            'Check file exists
            shredprogressstatus.Text = "Opening File for Shredding ... "

            'Check file actually exists etc
            If System.IO.File.Exists(filetoshred.Text) = False Then
                usermessage = "Invalid path entered. You must enter a valid path before continuing. " & vbCr & vbCr & "If trying to access a different drive, remember to include the drive letter."
                MsgBox(usermessage, MsgBoxStyle.Exclamation, "ShredIT")

                'Screen stuff
                ShredButton.Enabled = True
                shredprogressstatus.Text = shredprogressstatus.Text & "Failed"

                Exit Sub
            End If

            'Get file properties
            Dim newfile As New System.IO.FileInfo(filetoshred.Text)

            'Check file is Archive type, i.e. not folder
            'Can't do anything if user tries to shred folders etc as we have to 
            'open with FileStream and that can't be done if a datafile
            'A file is used here instead, all for the sake of one attribute
            If newfile.Exists = True Then
                ' This clears every attribute, ReadOnly and Hidden included, before anything else
                ' reads them, so the writes below can open the file.
                newfile.Attributes = IO.FileAttributes.Normal

                'Is this file read only?
                If newfile.Attributes = IO.FileAttributes.ReadOnly Then
                    usermessage = "The file you selected is locked in ReadOnly mode. " & vbCr & vbCr & "Please check the file is not currently open. Shred Aborted."
                    MsgBox(usermessage, MsgBoxStyle.Exclamation, "ShredIT")

                    'Screen stuff
                    ShredButton.Enabled = True
                    shredprogressstatus.Text = shredprogressstatus.Text & "Failed"
                    Exit Sub
                End If

                'If not, then we'll be OK, attempt to open file
                'to ensure file isn't open by another app
                Try
                    ' Exclusive open (FileShare.None) only probes for another handle. It is closed
                    ' at once and nothing is written, and the file is known to exist, so
                    ' OpenOrCreate does not create one here.
                    Dim ts As New System.IO.FileStream(filetoshred.Text, IO.FileMode.OpenOrCreate, IO.FileAccess.Write, IO.FileShare.None)
                    ts.Close()
                Catch
                    usermessage = "The file you selected is already in use. " & vbCr & vbCr & "Please close the file before continuing. Shred Aborted."
                    MsgBox(usermessage, MsgBoxStyle.Exclamation, "ShredIT")

                    'Screen stuff
                    ShredButton.Enabled = True
                    shredprogressstatus.Text = shredprogressstatus.Text & "Failed"
                    Exit Sub
                End Try
            End If

            'Decide which shredding method to use and set number of shreds
            Select Case shredmethod.Text
                Case "Single Overwrite"
                    shreds = 1
                Case "Double Overwrite"
                    shreds = 2
                Case "DoD 5220 22-M"
                    shreds = 3
                Case "Extreme Overwrite"
                    shreds = 7
            End Select

            'Set shredvalue to X, then begin shredding process
            shredvalue = "X"

            'Begin outer FOR loop
            For passnum = 1 To shreds

                'Screen stuff
                shredprogressstatus.Text = shredprogressstatus.Text & "Complete"
                ' Str puts a leading space before positive numbers, and Trim removes it, giving
                ' "Pass 2 of 3".
                shredprogressstatus.Text = shredprogressstatus.Text & vbLf & "Shredding - Pass " & Trim(Str(passnum)) & " of " & Trim(Str(shreds)) & " ... "
                Refresh()

                'Set correct code to use depending on shredding methodLoop through file----------------------------------------------------------------
                'Depending on shredmethod sent, modify shredvalue accordingly
                If shredmethod.Text = "Single Overwrite" Then
                    shredvalue = "X"
                End If
                If shredmethod.Text = "Double Overwrite" Then
                    If passnum = 1 Then
                        shredvalue = "X"
                    Else
                        ' 167 is the bitwise complement of 88, the code of "X" (88 + 167 = 255).
                        ' The second pass is meant to be the inverse pattern.
                        shredvalue = Chr(167)
                    End If
                End If

                'Thirdly figure out how to fill the pb during for loop
                'Use length of file to work. Fraction to use is 100% / len etc
                charcount = shredfile.Length

                'Do 0% division error check - nothing to shred
                If charcount = 0 Then
                    ' A zero-length file counts as one character. The percentage stays finite, and
                    ' each pass writes one value into the empty file.
                    charcount = 1
                End If
                ' Percent of the bar per character written across all passes. For example, 2000
                ' characters and 3 passes give 100 / 6000, about 0.0167, so character 1000 of pass
                ' 2 puts the bar at 0.0167 * (2000 + 1000) = 50.
                percentperchar = 100 / (charcount * shreds)

                'Ok, first open up file for access
                Dim writer As New System.IO.BinaryWriter(System.IO.File.Open(filetoshred.Text, IO.FileMode.Open, IO.FileAccess.Write))

                'Finally start the shredding process
                'set number of Chars to write / start
                writer.BaseStream.Seek(0, IO.SeekOrigin.Begin)


                'Ok, begin main bit, write out X for each char in file
                'Use a For loop
                'Start: 1 End: whatever is in charcount
                Try
                    For charnum = 1 To charcount
                        Randomize()


                        'If using DoD Method, pump in random value for last pass
                        If shredmethod.Text = "DoD 5220 22-M" Then
                            If passnum = 1 Then
                                shredvalue = "X"
                            End If
                            If passnum = 2 Then
                                shredvalue = Chr(167)
                            End If
                            If passnum = 3 Then
                                ' Int(255 * Rnd() + 1) yields 1 to 255, never 0.
                                shredvalue = Chr(Int((255 * Rnd()) + 1))
                            End If
                        End If

                        'If using Extreme Method, pump in random value for last three passes
                        If shredmethod.Text = "Extreme Overwrite" Then
                            If passnum = 1 Then
                                shredvalue = "X"
                            End If
                            If passnum = 2 Then
                                shredvalue = Chr(167)
                            End If
                            If passnum = 3 Then
                                shredvalue = Chr(Int((255 * Rnd()) + 1))
                            End If
                            If passnum = 4 Then
                                shredvalue = "X"
                            End If
                            If passnum = 5 Then
                                shredvalue = Chr(167)
                            End If
                            If passnum = 6 Then
                                shredvalue = Chr(Int((255 * Rnd()) + 1))
                            End If
                            If passnum = 7 Then
                                shredvalue = Chr(Int((255 * Rnd()) + 1))
                            End If
                        End If

                        'Write byte, either X or Chr1 etc depending on shredding method
                        writer.Write(CByte(Asc(shredvalue)))

                        'Use percentperchar to update the pb
                        progress = (percentperchar * (charcount * (passnum - 1))) + (charnum * percentperchar)
                        ' A ProgressBar throws if Value goes above Maximum (100 by default).
                        ' Floating-point rounding can push the sum just past 100 on the last
                        ' character.
                        If progress > 100 Then
                            pb.Value = 100
                        Else
                            ' With Option Strict Off, the Double is rounded to an Integer on
                            ' assignment.
                            pb.Value = (percentperchar * (charcount * (passnum - 1))) + (charnum * percentperchar)
                        End If
                    Next charnum
                Finally
                    ' Closes the writer even if a write throws, so the file handle is freed before
                    ' the exception leaves the handler.
                    writer.Close()
                End Try

            Next passnum
            'End Outer For loop---------------------------------------------------------------------------------------------------------------------

            'Ensure PB is at 100%
            pb.Value = 100
            shredprogressstatus.Text = shredprogressstatus.Text & "Complete"

            'Screen stuff
            shredprogressstatus.Text = shredprogressstatus.Text & vbLf & "Shredding File Container ... "
            Refresh()

            'Right, begin renaming - generate random file names
Rename_firstrun:
            exp = filedir

            ' DirectoryName already ends in "\" only for a drive root such as "C:\". Other folders
            ' need the separator added.
            If Microsoft.VisualBasic.Right(exp, 1) <> "\" Then
                exp = exp & "\"
            End If

            nametaken = 1
            For namechar = 1 To 8
                ' Int(26 * Rnd() + 65) gives 65 to 90, the letters A to Z. Eight of them plus
                ' ".DEL" makes a name like "QKZTRMWA.DEL" in the same folder.
                exp = Trim(exp) & Chr(Int((26 * Rnd()) + 65))
            Next namechar
            exp = exp & ".DEL"

            'Check file does not already exist!
            Try
                Dim candidatefile As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(exp)

                ' Length throws when no file has that name. The catch then sets nametaken to 0, the
                ' only way out of the retry loop. If the read succeeds, the name is taken and a new
                ' one is drawn.
                probe = candidatefile.Length
            Catch
                nametaken = 0
            End Try

            If nametaken = 1 Then GoTo Rename_firstrun

            'Ok - rename - For real now!
            Rename(filetoshred.Text, exp)

            'Screen stuff
            shredprogressstatus.Text = shredprogressstatus.Text & "Complete"
            shredprogressstatus.Text = shredprogressstatus.Text & vbLf & "Deleting File Container ... "

            Refresh()

            'Pt. 3 of shred - delete file off disk
            Dim finalfile As New System.IO.FileInfo(exp)

            ' Deletes under the random name, so the original name does not go with the final
            ' delete.
            finalfile.Delete()

            'Screen stuff
            shredprogressstatus.Text = shredprogressstatus.Text & "Complete"
            shredprogressstatus.Text = shredprogressstatus.Text & vbLf & vbLf & "Shredding Completed Successfully"

            'Should be finished Shredding now
            exp = "Shredding Completed Successfully!"

            MsgBox(exp, MsgBoxStyle.Information, "ShredIT")
        End If

        ' This also runs after the empty-path message, so the shred button then hides and only
        ' "Start Over" remains.
        ShredButton.Visible = False
        ShredButton.Enabled = True
        Back3.Visible = True
    End Sub
    ''' <summary>
    ''' End stops the process at once. Form closing events and Dispose are not raised.
    ''' </summary>
    Private Sub QuitButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles QuitButton.Click
        End
    End Sub
    Public Sub ex_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Call QuitButton_Click(QuitButton, New System.EventArgs())
    End Sub
    Public Sub Shred_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Call ShredButton_Click(ShredButton, New System.EventArgs())
    End Sub

    Private Sub titletext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles titletext.Click

    End Sub

    Private Sub Next1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Next1.Click


        filetoshred.Visible = True
        filetoshredtitle.Visible = True
        dirbutton.Visible = True
        shredmethod.Visible = True
        ' Preselects the first method so a pass count is set even if the user never opens the
        ' list.
        shredmethod.Text = "Single Overwrite"
        shredmethodtitle.Visible = True
        shredmethoddesc.Visible = True
        titletext.Visible = False
        title.Visible = False
        NormalTitle.Visible = True
        normaltitletext.Visible = True
        Back1.Visible = True
        Next2.Visible = True
        Next1.Visible = False


    End Sub

    Private Sub Back1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Back1.Click

        filetoshred.Visible = False
        filetoshredtitle.Visible = False
        titletext.Visible = True
        dirbutton.Visible = False
        shredmethod.Visible = False
        shredmethodtitle.Visible = False
        shredmethoddesc.Visible = False
        titletext.Visible = True
        title.Visible = True
        NormalTitle.Visible = False
        normaltitletext.Visible = False
        Next2.Visible = False
        Next1.Visible = True
        Back1.Visible = False

    End Sub

    Private Sub shredmethod_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles shredmethod.SelectedIndexChanged
        'Change Shred Method Description
        If shredmethod.Text = "Single Overwrite" Then
            shredmethoddesc.Text = "Single Overwrite: This shredding method is a single overwrite of all bytes in a file with a single character."
        End If
        If shredmethod.Text = "Double Overwrite" Then
            shredmethoddesc.Text = "Double Overwrite: This shredding method is a single overwrite of all bytes in a file with a single character followed by its opposite binary character (e.g. binary 1011011 overwriten by 0100100)."
        End If
        If shredmethod.Text = "DoD 5220 22-M" Then
            shredmethoddesc.Text = "DoD 5220 22-M: This shredding method, used by the US Department of Defense, is a widely recognised shredding method. It involves 3 overwrites of each character, equivilent to Double Overwrite followed by a further overwrite of all bytes in a file with a random character."
        End If
        If shredmethod.Text = "Extreme Overwrite" Then
            shredmethoddesc.Text = "Extreme Overwrite: This shredding method performs the DoD 5220 22-M method twice followed by a further overwrite of all bytes in a file with a random character."
        End If
    End Sub

    ''' <summary>
    ''' Checks that the path can be read and enforces the trial size limit before showing the
    ''' confirmation summary.
    ''' </summary>
    Private Sub Next2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Next2.Click
        Dim errormessage As String
        Dim file_size As String

        'Check size of file, if > 500kb then alert trial user
        Try
            Dim bro As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(filetoshred.Text)

            ' Length throws for a missing file, and an empty path fails earlier. Either way
            ' errormessage gets a message and the wizard stays on this screen.
            file_size = bro.Length
        Catch
            If filetoshred.Text = "" Then
                errormessage = "Nothing to Shred. You must enter a path before continuing."
            Else
                errormessage = "Invalid path entered. You must enter a valid path before continuing. " & vbCr & vbCr & "If trying to access a different drive, remember to include the drive letter."
            End If
        Finally
            ' A String compared with Nothing in Visual Basic is treated as "". errormessage stays
            ' Nothing only when the size read succeeded.
            If errormessage <> Nothing Then
                MsgBox(errormessage, MsgBoxStyle.Exclamation, "ShredIT")
            End If
        End Try

        'Check for large files again when invalid fle entered
        If errormessage <> Nothing Then
            Exit Sub
        End If

        'File still in existance as not error trapped yet
        'So simply check length and get on with it.
        If LinkLabel1.Visible = True Then
            ' The limit is 500000 bytes. The message divides by 1000 and truncates, so 750000
            ' bytes reads as " 750kb", with the leading space coming from Str.
            If (Val(file_size) > 500000) Then
                MsgBox("File larger than Trial Version allows." & vbCr & vbCr & "One of the restrictions of the ShredIT trial is a maximum file size of 500kb. The file you have selected is " & Str(Int(file_size / 1000)) & "kb in size. This Trial Version of ShredIT is therefore unable to continue." & vbCr & vbCr & "Please consider buying the full version of ShredIT.", MsgBoxStyle.Exclamation, "ShredIT")
                Exit Sub
            End If
        End If

        filetoshred.Visible = False
        filetoshredtitle.Visible = False
        titletext.Visible = True
        dirbutton.Visible = False
        shredmethod.Visible = False
        shredmethodtitle.Visible = False
        shredmethoddesc.Visible = False
        titletext.Visible = False
        Back1.Visible = False
        SummaryBox1.Visible = True
        ShredButton.Visible = True
        NormalTitle.Visible = False
        normaltitletext.Visible = False
        filetoshredsummary.Text = filetoshred.Text
        shredmethodsummary.Text = shredmethod.Text
        warning.Visible = True
        Back2.Visible = True
        Next2.Visible = False

    End Sub

    Private Sub Back2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Back2.Click

        filetoshred.Visible = True
        filetoshredtitle.Visible = True
        titletext.Visible = False
        dirbutton.Visible = True
        shredmethod.Visible = True
        shredmethodtitle.Visible = True
        shredmethoddesc.Visible = True
        Back1.Visible = True
        NormalTitle.Visible = True
        normaltitletext.Visible = True
        SummaryBox1.Visible = False
        ShredButton.Visible = False
        warning.Visible = False
        Next2.Visible = True
        Back2.Visible = False

    End Sub

    Private Sub dirbutton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dirbutton.Click

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            filetoshred.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Returns to the welcome screen without clearing the path or method, so both come back filled
    ''' in on the next run.
    ''' </summary>
    Private Sub Back3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Back3.Click

        NormalTitle.Visible = False
        NormalTitle.Text = "Shred Details"
        shredprogressstatus.Visible = False
        pb.Visible = False
        titletext.Visible = True
        titletext.Visible = True
        title.Visible = True
        Next1.Visible = True
        Back3.Visible = False

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("www.selmerex.com/shredit/register.htm")
    End Sub

    Private Sub Picture2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Picture2.MouseClick
        System.Diagnostics.Process.Start("www.selmerex.com")
    End Sub
End Class

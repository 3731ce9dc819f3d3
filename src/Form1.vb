''' <summary>
''' A small interpreter for a pipe-separated command language, with an editor, help menus and file
''' handling around it. Choosing the run menu item locks the editor and starts Timer1, which plays a
''' progress animation. When the bar reaches its maximum, the tick handler reads the editor text one
''' line at a time, splits each line on "|" and acts on the first field: it shows message boxes,
''' does arithmetic, launches processes, plays audio or opens the Download_File dialog. The
''' programended flag is shared by all lines and stops the loop early, while programname carries the
''' name from a Start line to a later End line.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Set by End|Program;, by an unknown command or message type, by a missing semicolon, by an
    ''' empty editor or by any caught exception; after each line it is checked to leave the loop,
    ''' and it is reset to False only on the run's closing path.
    ''' </summary>
    Dim programended As Boolean

    ''' <summary>
    ''' Taken from the third field of a Start|Program line with ";" removed; it is never cleared, so
    ''' a later run without Start reuses the previous name.
    ''' </summary>
    Dim programname As String

    Dim downloadfile As New System.Net.WebClient

    ''' <summary>
    ''' Public, together with fileURL, so that the Download_File dialog can read both; DownloadFile
    ''' sets them just before showing that dialog.
    ''' </summary>
    Public filetodownload As String

    Public fileURL As String

    ''' <summary>
    ''' Only prepares the UI and starts Timer1; the code is interpreted later, when the progress bar
    ''' reaches its maximum in Timer1_Tick.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        RichTextBox1.ReadOnly = True

        PictureBox1.Visible = True

        Label1.Visible = True

        ProgressBar1.Visible = True

        Timer1.Start()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        MsgBox("Write writes the text you specified in a message box.", MsgBoxStyle.Information)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The label is built before the increment, so on the final tick it shows one less than the
        ' value the bar is about to reach.
        Label1.Text = "Compiling... " & ProgressBar1.Value & "%"

        ProgressBar1.Value += 1

        If ProgressBar1.Value = ProgressBar1.Maximum Then
            ' The timer is stopped before any message box opens, because modal boxes keep
            ' processing messages and further ticks would otherwise run the program again.
            Timer1.Stop()

            If Not RichTextBox1.Text = "" Then
                Dim collection As New List(Of String)

                collection.AddRange(RichTextBox1.Lines)

                Dim i As Integer

                For i = 0 To collection.Count - 1
                    Dim currentline As String = collection(i)

                    Try
                        ' The terminating ";" stays attached to the last field, which is why each
                        ' final argument goes through Replace(";", ""); for example "Add|2|3;"
                        ' splits into "Add", "2" and "3;".
                        Dim actualcommand() As String = Split(currentline, "|")

                        ' The check covers the whole line, so a blank line anywhere in the program
                        ' fails it and stops the run.
                        If currentline.EndsWith(";") Then
                            ' Only the exact capitalised or all-lowercase spelling matches, so
                            ' "WRITE" falls through to the unknown-command branch; the same rule
                            ' holds for every command below.
                            If actualcommand(0) = "Write" Or actualcommand(0) = "write" Then
                                ' Write needs four fields, for example "Write|Hi|Error|Box;" shows
                                ' "Hi" as a critical box titled "Box"; fewer fields raise an index
                                ' exception, which the Catch below reports as a failed line.
                                If actualcommand(2) = "Error" Or actualcommand(2) = "error" Then
                                    MsgBox(actualcommand(1), MsgBoxStyle.Critical, actualcommand(3).Replace(";", ""))
                                ElseIf actualcommand(2) = "Information" Or actualcommand(2) = "information" Then
                                    MsgBox(actualcommand(1), MsgBoxStyle.Information, actualcommand(3).Replace(";", ""))
                                ElseIf actualcommand(2) = "Warning" Or actualcommand(2) = "warning" Then
                                    MsgBox(actualcommand(1), MsgBoxStyle.Exclamation, actualcommand(3).Replace(";", ""))
                                ElseIf actualcommand(2) = "None" Or actualcommand(2) = "none" Then
                                    MsgBox(actualcommand(1), MsgBoxStyle.OkOnly, actualcommand(3).Replace(";", ""))
                                Else
                                    ' An unrecognised type stops the run, just as an unknown
                                    ' command does.
                                    MsgBox("Unknown message type: " & actualcommand(2) & ".", MsgBoxStyle.Critical)

                                    programended = True
                                End If
                            ElseIf actualcommand(0) = "Start" Or actualcommand(0) = "start" Then
                                ' For example "Start|Program|Demo;" sets programname to "Demo"; if
                                ' the second field is not Program, the line does nothing and the
                                ' run continues.
                                If actualcommand(1) = "Program" Or actualcommand(1) = "program" Then
                                    programname = actualcommand(2).Replace(";", "")

                                    MsgBox("Program '" & programname & "' started.", MsgBoxStyle.Information)
                                End If
                            ElseIf actualcommand(0) = "End" Or actualcommand(0) = "end" Then
                                ' The semicolon is part of this comparison because Program is the
                                ' last field; "End|Program|x;" does not match, so that line is
                                ' skipped silently.
                                If actualcommand(1) = "Program;" Or actualcommand(1) = "program;" Then
                                    programended = True

                                    MsgBox("Program '" & programname & "' ended.", MsgBoxStyle.Information)
                                End If
                            ElseIf actualcommand(0) = "Comment" Or actualcommand(0) = "comment" Then
                                If Not actualcommand(1) = "" Then
                                    MsgBox("Comment: " & actualcommand(1).Replace(";", ""), MsgBoxStyle.Information)
                                End If
                            ElseIf actualcommand(0) = "Add" Or actualcommand(0) = "add" Then
                                ' And evaluates both sides, so a line with too few fields throws
                                ' here and is caught. CDbl throws on text that is not a number.
                                ' Because + binds tighter than &, "Add|2|3;" shows "Result: 5".
                                If Not actualcommand(1) = "" And Not actualcommand(2) = "" Then
                                    MsgBox("Result: " & CDbl(actualcommand(1)) + CDbl(actualcommand(2).Replace(";", "")), MsgBoxStyle.Information)
                                End If
                            ElseIf actualcommand(0) = "Subtract" Or actualcommand(0) = "subtract" Then
                                If Not actualcommand(1) = "" And Not actualcommand(2) = "" Then
                                    MsgBox("Result: " & CDbl(actualcommand(1)) - CDbl(actualcommand(2).Replace(";", "")), MsgBoxStyle.Information)
                                End If
                            ElseIf actualcommand(0) = "Multiply" Or actualcommand(0) = "multiply" Then
                                If Not actualcommand(1) = "" And Not actualcommand(2) = "" Then
                                    MsgBox("Result: " & CDbl(actualcommand(1)) * CDbl(actualcommand(2).Replace(";", "")), MsgBoxStyle.Information)
                                End If
                            ElseIf actualcommand(0) = "Divide" Or actualcommand(0) = "divide" Then
                                If Not actualcommand(1) = "" And Not actualcommand(2) = "" Then
                                    ' Double division does not throw on a zero divisor;
                                    ' "Divide|1|0;" shows an infinity result and the run
                                    ' continues.
                                    MsgBox("Result: " & CDbl(actualcommand(1)) / CDbl(actualcommand(2).Replace(";", "")), MsgBoxStyle.Information)
                                End If
                            ElseIf actualcommand(0) = "Run" Or actualcommand(0) = "run" Then
                                If Not actualcommand(1) = "" Then
                                    ' With Wait set to False, Shell returns as soon as the process
                                    ' starts; a missing file throws and is caught below.
                                    Shell(actualcommand(1).Replace(";", ""), AppWinStyle.NormalFocus, False, -1)
                                End If
                            ElseIf actualcommand(0) = "RunAndWait" Or actualcommand(0) = "runandwait" Then
                                If Not actualcommand(1) = "" Then
                                    ' Wait set to True with a timeout of -1 blocks this handler,
                                    ' and with it the whole form, until the launched program
                                    ' exits.
                                    Shell(actualcommand(1).Replace(";", ""), AppWinStyle.NormalFocus, True, -1)
                                End If
                            ElseIf actualcommand(0) = "PlayAudioFile" Or actualcommand(0) = "playaudiofile" Then
                                If Not actualcommand(1) = "" Then
                                    ' Background mode returns at once, so the following lines run
                                    ' while the sound plays.
                                    My.Computer.Audio.Play(actualcommand(1).Replace(";", ""), AudioPlayMode.Background)
                                End If
                            ElseIf actualcommand(0) = "DownloadFile" Or actualcommand(0) = "downloadfile" Then
                                If Not actualcommand(1) = "" And Not actualcommand(2) = "" Then
                                    ' The URL is not the last field, so it carries no semicolon
                                    ' and is stored unchanged; only the target path needs it
                                    ' stripped.
                                    fileURL = actualcommand(1)

                                    filetodownload = actualcommand(2).Replace(";", "")

                                    ' The dialog is modal, so interpretation resumes with the next
                                    ' line only after Download_File closes.
                                    Download_File.ShowDialog()
                                End If
                            Else
                                ' Any unrecognised first field ends the run, so no later line
                                ' executes.
                                MsgBox("Unknown string of code: " & actualcommand(0).Replace(";", "") & ".", MsgBoxStyle.Critical)

                                programended = True
                            End If
                        Else
                            MsgBox("Each string of code must end with a semicolon (;).", MsgBoxStyle.Critical)

                            programended = True
                        End If
                    Catch ex As Exception
                        ' Each exception thrown while handling a line, such as missing fields,
                        ' non-numeric numbers or failed launches, ends up here and stops the run
                        ' after this message.
                        MsgBox("Error in the string of code '" & currentline & "': " & ex.Message, MsgBoxStyle.Critical)

                        programended = True
                    End Try

                    ' A line that ends the program or fails stops the run.
                    If programended = True Then Exit For
                Next
            Else
                MsgBox("There is no code to compile.", MsgBoxStyle.Critical)

                programended = True
            End If

            ' The value is reset so that the next run animates again from zero.
            Label1.Visible = False

            ProgressBar1.Visible = False

            ProgressBar1.Value = 0

            ' Unlocking the editor and hiding PictureBox1 happen only when programended is set; a
            ' run that finishes without setting it leaves the editor read-only and the picture
            ' shown.
            If programended = True Then
                RichTextBox1.ReadOnly = False

                PictureBox1.Visible = False

                ' This is cleared so the next run does not stop after its first line.
                programended = False

                Exit Sub
            End If
        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        MsgBox("End ends a thing. Available things to end:" & vbNewLine & "1. Program", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        MsgBox("Vinci is a programming language and this is its compiler. That you see is a code editor: each string of code must end with a semicolon (;).", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        MsgBox("The syntax of Write: Write|Text|Type|Title", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        MsgBox("The arguments are the things that you must write for a string of the code working perfectly; to seperate the arguments, use the vertical line (|).", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        ' Canceling the dialog leaves the editor font unchanged.
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            RichTextBox1.Font = FontDialog1.Font
        End If
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        ' The confirmation appears only when there is text to lose; in both cases Form2 is shown
        ' modally afterwards.
        If Not RichTextBox1.Text = "" Then
            If MsgBox("Are you sure to start a new program? If you do not save your program, its code will be lost.", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                RichTextBox1.Clear()

                Form2.ShowDialog()
            End If
        Else
            Form2.ShowDialog()
        End If
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' WriteAllText replaces any existing file at the chosen path.
            System.IO.File.WriteAllText(SaveFileDialog1.FileName, RichTextBox1.Text)
        End If
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Contains matches ".vinci" anywhere in the full path, so a folder named "x.vinci"
            ' also lets any file inside it be opened.
            If OpenFileDialog1.FileName.Contains(".vinci") Then
                RichTextBox1.Text = System.IO.File.ReadAllText(OpenFileDialog1.FileName)
            Else
                MsgBox("This is not a valid file.", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        ' The line break comes first, so in an empty editor the program begins with a blank line,
        ' which fails the semicolon check when run.
        RichTextBox1.Text &= vbNewLine & "End|Program;"
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' The stop comes first so that each start of Timer2 closes Form2 only once.
        Timer2.Stop()

        Form2.Close()
    End Sub

    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        MsgBox("Start starts a thing. Available things to start:" & vbNewLine & "1. Program", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("ShowExampleForm shows the example Form.", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("EndExampleForm ends the example Form.", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        MsgBox("The syntax of Start: Start|Thing|Its arguments", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        MsgBox("The syntax of End: End|Thing", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        MsgBox("A comment must start with //", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        MsgBox("The syntax of Add: Add|First number|Second number", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        MsgBox("The syntax of Subtract: Subtract|First number|Second number", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click
        MsgBox("The syntax of Multiply: Multiply|First number|Second number", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click
        MsgBox("The syntax of Divide: Divide|First number|Second number", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        MsgBox("Add adds two numbers.", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
        MsgBox("Subtract subtracts two numbers.", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem36.Click
        MsgBox("Multiply multiplies two numbers.", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
        MsgBox("Divide divides two numbers.", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem39.Click
        MsgBox("The syntax of Run: Run|File", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
        MsgBox("Run runs a file you specified.", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem41.Click
        MsgBox("RunAndWait runs a file you specified but waits its ending.", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem43.Click
        MsgBox("The syntax of RunAndWait: RunAndWait|File", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem23_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        MsgBox("The syntax of Comment: Comment|Comment", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem48.Click
        MsgBox("The syntax of PlayAudioFile: PlayAudioFile|Audio File", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem49.Click
        MsgBox("The syntax of DownloadFile: DownloadFile|File URL|Downloaded File", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem45.Click
        MsgBox("DownloadFile downloads a file from an URL and saves it on the specified location.", MsgBoxStyle.Information)
    End Sub

    Private Sub MenuItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem44.Click
        MsgBox("PlayAudioFile plays an audio file.", MsgBoxStyle.Information)
    End Sub
End Class

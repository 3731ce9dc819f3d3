''' <summary>
''' Drives File and Format menu items of the shared Editor, answering their message boxes and Mono's
''' file and font dialogs through App. Checks that follow a closed box or dialog first wait for the
''' UI thread to leave every modal loop, so the click's handler has finished before the editor is
''' read.
''' </summary>
Public Class MenuTests
    ''' <summary>
    ''' Only a visible Form2 counts, since one that is closed may still be listed in OpenForms.
    ''' </summary>
    Private Function Form2Shown() As Boolean
        Return UI(Function() Application.OpenForms.OfType(Of Form2).Any(Function(f) f.Visible))
    End Function

    <Fact>
    Public Sub StartANewProgramAsksClearsOnYesAndForm2ClosesByItself()
        UI(Sub() Editor.RichTextBox1.Text = "Comment|Keep;")
        Click(Editor.MenuItem17)
        ' Answering No must leave the text untouched and show no Form2.
        Answer(DialogResult.No)
        WaitForIdle()
        Assert.Equal("Comment|Keep;", UI(Function() Editor.RichTextBox1.Text))
        Assert.False(Form2Shown())

        Click(Editor.MenuItem17)
        Assert.EndsWith("its code will be lost.", Answer(DialogResult.Yes))
        WaitFor(Function() Form2Shown())
        Assert.Equal("", UI(Function() Editor.RichTextBox1.Text))
        ' Timing starts once Form2 is seen, and Timer2 closes it after 5 seconds. The 4 to 7 range
        ' allows for the 50 ms polling and the delay between showing the form and the first check.
        Dim shown = Date.Now
        WaitFor(Function() Not Form2Shown())
        Assert.InRange((Date.Now - shown).TotalSeconds, 4, 7)
    End Sub

    <Fact>
    Public Sub SaveWritesTheEditorsTextAndOpenReadsOnlyVinciFiles()
        ' The Guid name keeps runs from reading each other's files, and the .vinci extension is
        ' the one Open accepts.
        Dim saved = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".vinci")
        UI(Sub() Editor.RichTextBox1.Text = "Comment|Saved;")
        Click(Editor.MenuItem18)
        Choose(Editor.SaveFileDialog1, saved)
        WaitForIdle()
        Assert.Equal("Comment|Saved;", File.ReadAllText(saved))

        UI(Sub() Editor.RichTextBox1.Text = "")
        Click(Editor.MenuItem19)
        Choose(Editor.OpenFileDialog1, saved)
        WaitForIdle()
        Assert.Equal("Comment|Saved;", UI(Function() Editor.RichTextBox1.Text))

        ' The same file with a .txt extension must be refused with an error and leave the editor's
        ' text as it was.
        Dim other = Path.ChangeExtension(saved, ".txt")
        File.WriteAllText(other, "Comment|Other;")
        Click(Editor.MenuItem19)
        Choose(Editor.OpenFileDialog1, other)
        Assert.Equal("Error|VinciLanguageCompiler|This is not a valid file.", Answer())
        Assert.Equal("Comment|Saved;", UI(Function() Editor.RichTextBox1.Text))
    End Sub

    <Fact>
    Public Sub SelectFontGivesTheEditorTheChosenFont()
        Dim before = UI(Function() Editor.RichTextBox1.Font.Name)
        Click(Editor.MenuItem16)
        WaitFor(Function() UI(Function() Field(Editor.FontDialog1, "form").Visible))
        Dim chosen = UI(Function()
                            Dim fonts As ListBox = Field(Editor.FontDialog1, "fontListBox")
                            ' The last listed font whose name differs is picked, so a dialog that
                            ' changed nothing would fail the assertion.
                            fonts.SelectedItem = fonts.Items.Cast(Of Object).Last(Function(name) name.ToString() <> before)
                            Field(Editor.FontDialog1, "okButton").PerformClick()
                            Return fonts.SelectedItem.ToString()
                        End Function)
        WaitForIdle()
        Assert.Equal(chosen, UI(Function() Editor.RichTextBox1.Font.Name))
    End Sub
End Class

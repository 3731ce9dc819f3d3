<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' All tests share the one Editor from App, which is why the assembly turns test parallelization
''' off.
''' </summary>
Public Class CompileAndRunTests
    <Fact>
    Public Sub RunsEachLineInOrder()
        ' Write takes Text|Type|Title, so "Write|Bad|Error|T1" should show Bad with the Error icon
        ' under title T1. The arithmetic lines expect 2.5+3=5.5, 5-8=-3, 4*2.5=10 and 7/2=3.5.
        Run(String.Join(vbLf, "Start|Program|Demo;", "Write|Bad|Error|T1;", "Write|Note|Information|T2;",
                        "Write|Careful|Warning|T3;", "Write|Plain|None|T4;", "Comment|Hello;", "Add|2.5|3;",
                        "Subtract|5|8;", "Multiply|4|2.5;", "Divide|7|2;", "End|Program;"))
        Dim said As New List(Of String)
        ' Each of the eleven lines shows one box, and Answer takes them one at a time, so the list
        ' records their order.
        For i = 1 To 11
            said.Add(Answer())
        Next
        Dim told = "Information|VinciLanguageCompiler|"
        ' Type None is read back from the box as Default.
        Assert.Equal({told & "Program 'Demo' started.", "Error|T1|Bad", "Information|T2|Note", "Warning|T3|Careful",
                      "Default|T4|Plain", told & "Comment: Hello", told & "Result: 5.5", told & "Result: -3",
                      told & "Result: 10", told & "Result: 3.5", told & "Program 'Demo' ended."}, said)
        ' WaitForRun returns once Timer1 has stopped and ProgressBar1 is hidden.
        WaitForRun()
        ' After End|Program the editor is writable again and PictureBox1 is hidden.
        Assert.False(UI(Function() Editor.RichTextBox1.ReadOnly))
        Assert.False(UI(Function() Editor.PictureBox1.Visible))
    End Sub

    <Fact>
    Public Sub ScriptErrorsUnlockTheEditorAndARunWithoutEndKeepsItLocked()
        ' The array holds pairs of a script and its expected error text; the empty script checks
        ' the no-code message.
        Dim cases = {"", "There is no code to compile.",
                     "Comment|No semicolon", "Each string of code must end with a semicolon (;).",
                     "Print|Hello;", "Unknown string of code: Print.",
                     "Write|Hello|Loud|Title;", "Unknown message type: Loud.",
                     "Add|2;", "Error in the string of code 'Add|2;': Index was outside the bounds of the array.",
                     "Divide|six|3;", "Error in the string of code 'Divide|six|3;': Conversion from string ""six"" to type 'Double' is not valid.",
                     "Run|/no/such/program;", "Error in the string of code 'Run|/no/such/program;': File not found."}
        For i = 0 To cases.Length - 1 Step 2
            ' Each case must fail, unlock the editor and end its run before the next case is
            ' tried.
            Run(cases(i))
            Assert.Equal("Error|VinciLanguageCompiler|" & cases(i + 1), Answer())
            WaitForRun()
            Assert.False(UI(Function() Editor.RichTextBox1.ReadOnly))
        Next
        ' A valid script without End|Program runs to its last line, yet it leaves the editor
        ' read-only and PictureBox1 shown.
        Run("Comment|Still running;")
        Answer()
        WaitForRun()
        Assert.True(UI(Function() Editor.RichTextBox1.ReadOnly))
        Assert.True(UI(Function() Editor.PictureBox1.Visible))
    End Sub

    <Fact>
    Public Sub EndThisProgramAppendsTheLineThatEndsTheRun()
        UI(Sub() Editor.RichTextBox1.Text = "Comment|Last;")
        ' End this program must put End|Program; on its own line after the existing text.
        Click(Editor.MenuItem20)
        Assert.Equal({"Comment|Last;", "End|Program;"}, UI(Function() Editor.RichTextBox1.Lines))
        Click(Editor.MenuItem2)
        Assert.EndsWith("Comment: Last", Answer())
        Assert.EndsWith("' ended.", Answer())
        WaitForRun()
        Assert.False(UI(Function() Editor.RichTextBox1.ReadOnly))
    End Sub

    <Fact>
    Public Sub HelpItemsShowTheirMessages()
        Click(Editor.MenuItem4)
        ' Each help item answers with a fixed Information box; only the start or end of its text
        ' is checked.
        Assert.StartsWith("Information|VinciLanguageCompiler|Vinci is a programming language", Answer())
        Click(Editor.MenuItem6)
        Assert.EndsWith("|Write writes the text you specified in a message box.", Answer())
        Click(Editor.MenuItem13)
        Assert.EndsWith("|The syntax of Write: Write|Text|Type|Title", Answer())
    End Sub
End Class

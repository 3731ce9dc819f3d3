''' <summary>
''' Starts the program once, as its entry point does, and drives its Form1 on the UI thread the way
''' a user would: menu clicks, message boxes and dialogs answered.
''' </summary>
Public Module App
    Private started As Form1, mainLoopDepth As Integer

    ''' <summary>The Form1 default instance that the program's own Main runs.</summary>
    Public ReadOnly Property Editor As Form1
        Get
            If started Is Nothing Then
                ' Only the UI thread touches the forms: it takes Form1 once its main loop is idle.
                Dim uiThread As New Threading.Thread(Sub()
                                                   AddHandler Application.Idle, Sub() started = Application.OpenForms.OfType(Of Form1).FirstOrDefault()
                                                   GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, Nothing)
                                               End Sub)
                uiThread.SetApartmentState(Threading.ApartmentState.STA)
                uiThread.IsBackground = True
                uiThread.Start()
                WaitFor(Function() started)
                mainLoopDepth = UI(Function() New Diagnostics.StackTrace().FrameCount)
            End If
            Return started
        End Get
    End Property

    Public Function UI(Of T)(f As Func(Of T)) As T
        Return Editor.Invoke(f)
    End Function

    Public Sub UI(a As Action)
        Editor.Invoke(a)
    End Sub

    ''' <summary>Clicks a menu item without waiting, as it may open a modal box.</summary>
    Public Sub Click(item As MenuItem)
        Editor.BeginInvoke(New Action(AddressOf item.PerformClick))
    End Sub

    ''' <summary>Puts the script in the editor and clicks Compile and run.</summary>
    Public Sub Run(script As String)
        UI(Sub() Editor.RichTextBox1.Text = script)
        Click(Editor.MenuItem2)
    End Sub

    Public Sub WaitForRun()
        WaitFor(Function() UI(Function() Not Editor.Timer1.Enabled AndAlso Not Editor.ProgressBar1.Visible))
    End Sub

    ''' <summary>Waits until the UI thread is back in its main loop, out of every modal box.</summary>
    Public Sub WaitForIdle()
        WaitFor(Function() UI(Function() New Diagnostics.StackTrace().FrameCount <= mainLoopDepth))
    End Sub

    ''' <summary>
    ''' Waits for the next message box, presses its button, waits until it is gone and returns
    ''' "icon|title|text".
    ''' </summary>
    Public Function Answer(Optional button As DialogResult = DialogResult.OK) As String
        Dim box As Form = Nothing, said As String = Nothing
        WaitFor(Function() UI(Function()
                                  box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm")
                                  If box Is Nothing Then Return False
                                  Dim pressed = DirectCast(Field(box, "buttons"), Button()).FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = button.ToString())
                                  If pressed Is Nothing Then Return False
                                  said = Field(box, "alert_type").ToString() & "|" & box.Text & "|" & Field(box, "msgbox_text")
                                  pressed.PerformClick()
                                  Return True
                              End Function))
        WaitFor(Function() UI(Function() Not box.Visible))
        Return said
    End Function

    ''' <summary>Types a path into an open file dialog and presses Open or Save.</summary>
    Public Sub Choose(dialog As FileDialog, path As String)
        WaitFor(Function() UI(Function() Field(dialog, "form").Visible))
        UI(Sub()
               Field(dialog, "fileNameComboBox").Text = path
               Field(dialog, "openSaveButton").PerformClick()
           End Sub)
    End Sub

    ''' <summary>Reads a private field of Mono's dialogs, as a user reads the screen.</summary>
    Public Function Field(o As Object, name As String) As Object
        Dim type = o.GetType()
        Dim found = type.GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Do While found Is Nothing
            type = type.BaseType
            found = type.GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Loop
        Return found.GetValue(o)
    End Function

    ''' <summary>Polls until f gives something other than Nothing or False.</summary>
    Public Function WaitFor(f As Func(Of Object), Optional seconds As Integer = 20) As Object
        Dim deadline = Date.Now.AddSeconds(seconds)
        Do
            Dim result = f()
            If result IsNot Nothing AndAlso Not result.Equals(False) Then Return result
            If Date.Now > deadline Then Throw New TimeoutException()
            Threading.Thread.Sleep(50)
        Loop
    End Function
End Module

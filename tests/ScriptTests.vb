''' <summary>
''' Runs scripts whose lines reach outside the editor: a download over HTTP from a listener on the
''' loopback address, shell commands started with and without waiting, and a WAV file played. Each
''' script ends in a Comment line, and that line's box shows that the lines before it have returned.
''' The test then checks the files and bytes those lines left behind.
''' </summary>
Public Class ScriptTests
    <Fact>
    Public Sub DownloadFileSavesTheServedBytesThenTheScriptGoesOn()
        ' Binding port 0 lets the OS pick a free port, and the probe is stopped so HttpListener
        ' can take that port.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port = DirectCast(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim body = Text.Encoding.ASCII.GetBytes("Comment|Downloaded;")
        Dim server As New Net.HttpListener()
        server.Prefixes.Add("http://127.0.0.1:" & port & "/")
        server.Start()
        ' Only one request is served, which is enough for the first run.
        server.BeginGetContext(Sub(request)
                                   Dim context = server.EndGetContext(request)
                                   context.Response.ContentLength64 = body.Length
                                   context.Response.OutputStream.Write(body, 0, body.Length)
                                   context.Response.Close()
                               End Sub, Nothing)
        Dim saved = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Dim script = "DownloadFile|http://127.0.0.1:" & port & "/x|" & saved & ";" & vbLf & "Comment|Next;"
        Run(script)
        ' The Comment box appears only after the download window has closed, so the file is
        ' complete by now.
        Assert.EndsWith("|Comment: Next", Answer())
        Assert.Equal(body, File.ReadAllBytes(saved))
        WaitForRun()

        ' With the listener stopped, the second download fails. Its error box comes first, and the
        ' script still goes on to reach Comment.
        server.Stop()
        Run(script)
        Assert.StartsWith("Error|", Answer())
        Assert.EndsWith("|Comment: Next", Answer())
    End Sub

    <Fact>
    Public Sub RunAndWaitWaitsRunDoesNotAndPlayAudioFileSendsTheSamplesToTheDevice()
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(folder)
        ' 48000 bytes are 3 seconds at the header's 16000 bytes per second. i Mod 251 makes the
        ' bytes vary along the whole buffer, so a shifted or cut stream would not match.
        Dim samples(47999) As Byte
        For i = 0 To samples.Length - 1
            samples(i) = CByte(i Mod 251)
        Next
        Dim wav = Path.Combine(folder, "sound.wav")
        Using writer As New BinaryWriter(File.Create(wav))
            ' This is a standard RIFF/WAVE header: RIFF size of 36 plus the data length, a 16-byte
            ' fmt chunk for PCM, 1 channel, 8000 Hz, 16000 bytes per second and 2-byte blocks of
            ' 16 bits.
            writer.Write(Text.Encoding.ASCII.GetBytes("RIFF"))
            writer.Write(36 + samples.Length)
            writer.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            writer.Write(16)
            writer.Write(CShort(1))
            writer.Write(CShort(1))
            writer.Write(8000)
            writer.Write(16000)
            writer.Write(CShort(2))
            writer.Write(CShort(16))
            writer.Write(Text.Encoding.ASCII.GetBytes("data"))
            writer.Write(samples.Length)
            writer.Write(samples)
        End Using
        Dim device = "/tmp/VinciLanguageCompiler-sound.raw"
        ' Old output is deleted so the wait below sees only this run's sound.
        File.Delete(device)
        Run(String.Join(vbLf, "RunAndWait|sh -c ""sleep 1 && touch " & folder & "/waited"";",
                        "Run|sh -c ""sleep 2 && touch " & folder & "/started"";",
                        "PlayAudioFile|" & wav & ";", "Comment|After;"))
        ' When the Comment box shows, RunAndWait's 1-second command has finished but Run's
        ' 2-second one has not, so PlayAudioFile must also return within those 2 seconds.
        Assert.EndsWith("|Comment: After", Answer())
        Assert.True(File.Exists(folder & "/waited"))
        Assert.False(File.Exists(folder & "/started"))
        WaitFor(Function() File.Exists(folder & "/started"))
        ' ALSA holds the last part of a sound back until the device closes, so the first part is compared.
        WaitFor(Function() File.Exists(device) AndAlso New FileInfo(device).Length >= 16000)
        Dim played = File.ReadAllBytes(device)
        ' Only the bytes written so far are compared, as a prefix of the samples.
        Assert.Equal(samples.Take(played.Length), played)
    End Sub
End Class

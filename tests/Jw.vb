Imports System.Text.RegularExpressions
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Does Jw_cad's part for a test: lays out a working folder with the built programs, the files that
''' ship beside them and jwc_temp.txt, runs a program there under Mono (HOME in the folder, so that
''' My.Settings and the registry are the test's own), and works its windows, found by their text,
''' with xdotool.
''' </summary>
Public Class Jw
    Implements IDisposable

    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "jw" & Guid.NewGuid().ToString("N"))
    Public Program As Process

    ''' <param name="hp">"x1 y1 x2 y2", the picked points; Nothing leaves jwc_temp.txt out.</param>
    Public Sub New(Optional hp As String = "0 0 1000 0", Optional scale As Integer = 50)
        Dim top = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..")
        Directory.CreateDirectory(Dir)
        For Each prog In {"002_nami", "001_lgswall"}
            Dim bin = Path.Combine(top, prog, "src", "bin", "Release")
            If Directory.Exists(bin) Then FileIO.FileSystem.CopyDirectory(bin, Dir, True)
        Next
        If hp IsNot Nothing Then
            Dim p = hp.Split(" "c)
            Write("jwc_temp.txt", "hq", "hs" & String.Concat(Enumerable.Repeat(" " & scale, 16)), "lg0", "ly0", "lc1", "lt1",
                  "hp1 " & p(0) & " " & p(1), "hp2 " & p(2) & " " & p(3))
        End If
    End Sub

    Public Sub Write(name As String, ParamArray lines() As String)
        Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Dir, name)))
        File.WriteAllText(Path.Combine(Dir, name), String.Join(vbCrLf, lines) & vbCrLf)
    End Sub

    ''' <summary>The file's text, or Nothing when the program did not write it.</summary>
    Public Function Read(name As String) As String
        Dim file = Path.Combine(Dir, name)
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), Nothing)
    End Function

    ''' <summary>The file's lines without the blanks that PrintLine puts around a number.</summary>
    Public Function Values(name As String) As String()
        Dim lines = Read(name).Split({vbCrLf}, StringSplitOptions.None)
        Return lines.Take(lines.Length - 1).Select(Function(l) l.Trim()).ToArray()
    End Function

    Public Sub Start(ParamArray args() As String)
        Dim info As New ProcessStartInfo("mono", String.Join(" ", args)) With {.WorkingDirectory = Dir, .UseShellExecute = False}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("HOME") = Dir
        Program = Process.Start(info)
    End Sub

    ''' <summary>True when the program ends by itself within the time.</summary>
    Public Function Ended(Optional seconds As Integer = 30) As Boolean
        Return Program.WaitForExit(seconds * 1000)
    End Function

    ''' <summary>
    ''' The shown window with this text (inside the shown window with the text inside, if given), as
    ''' {id, x, y, width, height, text}; Nothing when none comes.
    ''' </summary>
    Public Function Find(text As String, Optional inside As String = Nothing, Optional seconds As Integer = 20) As String()
        Dim line As New Regex("^\s*(0x[0-9a-f]+) ""(.*)"": \(.*\)\s+(\d+)x(\d+)\+-?\d+\+-?\d+\s+\+(-?\d+)\+(-?\d+)")
        For i = 1 To seconds * 5
            Dim shown = Shell("xwininfo", "-root -tree").Split(ControlChars.Lf).Select(Function(l) line.Match(l)).
                Where(Function(m) m.Success AndAlso (m.Groups(2).Value = text OrElse m.Groups(2).Value = inside)).
                Where(Function(m) Shell("xwininfo", "-id " & m.Groups(1).Value).Contains("IsViewable")).
                Select(Function(m) {m.Groups(1).Value, m.Groups(5).Value, m.Groups(6).Value, m.Groups(3).Value, m.Groups(4).Value, m.Groups(2).Value}).ToList()
            Dim outer = shown.FirstOrDefault(Function(w) w(5) = inside)
            Dim found = shown.FirstOrDefault(Function(w) w(5) = text AndAlso (inside Is Nothing OrElse
                (outer IsNot Nothing AndAlso CInt(w(1)) >= CInt(outer(1)) AndAlso CInt(w(1)) < CInt(outer(1)) + CInt(outer(3)) AndAlso
                 CInt(w(2)) >= CInt(outer(2)) AndAlso CInt(w(2)) < CInt(outer(2)) + CInt(outer(4)))))
            If found IsNot Nothing Then Return found
            Thread.Sleep(200)
        Next
        Return Nothing
    End Function

    ''' <summary>Clicks the window showing this text, once laid out, at its middle or at (x, y) inside it.</summary>
    Public Sub Click(text As String, Optional inside As String = Nothing, Optional x As Integer = -1, Optional y As Integer = -1)
        Assert.True(Find(text, inside) IsNot Nothing, "no window " & text)
        Thread.Sleep(1000)
        Dim w = Find(text, inside)
        If x < 0 Then x = CInt(w(3)) \ 2 : y = CInt(w(4)) \ 2
        Shell("xdotool", "mousemove " & (CInt(w(1)) + x) & " " & (CInt(w(2)) + y) & " click 1")
        Thread.Sleep(500)
    End Sub

    ''' <summary>
    ''' Clicks the middle of a control that shows no text, by its place in the designer: the form's
    ''' window is the designer's client width scaled by the font.
    ''' </summary>
    Public Sub ClickAt(form As String, clientWidth As Integer, x As Integer, y As Integer, width As Integer, height As Integer)
        Dim scale = CInt(Find(form)(3)) / clientWidth
        Click(form, Nothing, CInt((x + width / 2) * scale), CInt((y + height / 2) * scale))
    End Sub

    ''' <summary>Presses keys in the control that has the focus.</summary>
    Public Sub Keys(ParamArray names() As String)
        For Each k In names
            Shell("xdotool", "key " & k)
            Thread.Sleep(300)
        Next
    End Sub

    Public Sub Type(text As String)
        Shell("xdotool", "type --delay 100 " & text)
        Thread.Sleep(500)
    End Sub

    ''' <summary>
    ''' The screen's colour as "#RRGGBB" at (x, y) from the top right corner of the window showing
    ''' this text, once the form has laid it out.
    ''' </summary>
    Public Function Pixel(text As String, x As Integer, y As Integer) As String
        Find(text)
        Thread.Sleep(1000)
        Dim w = Find(text)
        Return Regex.Match(Shell("import", "-window root -depth 8 -crop 1x1+" & (CInt(w(1)) + CInt(w(3)) + x) & "+" & (CInt(w(2)) + y) & " txt:-"), "#[0-9A-F]{6}").Value
    End Function

    ''' <summary>Answers a message box by its button.</summary>
    Public Sub Answer(Optional button As String = "OK")
        Click(button)
    End Sub

    Private Shared Function Shell(command As String, args As String) As String
        Dim info As New ProcessStartInfo(command, args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p = Process.Start(info)
            Dim out = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return out
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Program IsNot Nothing AndAlso Not Program.HasExited Then Program.Kill()
        Try
            Directory.Delete(Dir, True)
        Catch
        End Try
    End Sub
End Class

''' <summary>nami.exe as Jw_cad's batch starts it: /nami with its dialog, /lgswall for lgswall.</summary>
Public Class NamiTests

    Private Const Caption As String = "nami  ver1.4.2.1"

    <Fact>
    Public Sub Nami_DrawsTheWaveWithItsOptionsAndSavesTheDialog()
        Using jw As New Jw("0 0 1000 0")
            jw.Write("nami_.dat", Caption, "100", "20", "30", "2", "1", "1", "0", "0", "1")
            jw.Start("nami.exe", "/nami")
            jw.Click("実　行")
            Assert.True(jw.Ended())
            Dim temp = jw.Read("temp.txt")
            Assert.StartsWith("lw2" & vbCrLf, temp)
            ' The first arc's centre is one radius along the line and one radius below it, so
            ' radius 20 gives 20 -20.
            Assert.Contains("z1" & vbCrLf & "ci 20 -20 20 ", temp)
            Assert.Contains("lc10 " & &HC0C0C0 & vbCrLf & "sl 0 0 ", temp)
            ' A run with no changes in the dialog saves the same ten lines it read.
            Assert.Equal({Caption, "100", "20", "30", "2", "1", "1", "0", "0", "1"}, jw.Values("nami_.dat"))
        End Using

        ' Just past 180°, the first upper arc, lengthened to end at 180° past the line, wraps to
        ' the line's angle - 180°.
        Dim arc = Drawn("0 0 -1000 -52.4", "100", "20", "50", "0", "0", "0", "0", "0", "0").First(Function(l) l.StartsWith("ci "))
        ' Field 5 of a ci line is its end angle, after x, y, radius and start angle, the order the
        ' reader test also uses; atan(0.0524) is about 3°.
        Assert.Equal(Math.Atan(0.0524) * 180 / Math.PI, CDbl(arc.Split(" "c)(5)), 6)
        ' Just past 0°, an odd count (19) lengthens the last lower arc to end at the line's angle.
        arc = Drawn("0 0 948.7 49.7", "100", "20", "50", "0", "0", "0", "0", "0", "0").Last(Function(l) l.StartsWith("ci "))
        ' The line is about 950 long, and (950 - 2 x 20) / 50 = 18.2 is taken up to 19 waves.
        Assert.Equal(Math.Atan(49.7 / 948.7) * 180 / Math.PI, CDbl(arc.Split(" "c)(5)), 6)
        ' Up and to the left, the solid runs 19 x 50 + 2 x 20 along the line and 100 to its right.
        Dim solid = Drawn("0 0 -700 700", "100", "20", "50", "0", "0", "1", "0", "0", "0").First(Function(l) l.StartsWith("sl "))
        ' The line's direction is (-1, 1)/√2, so the far end along it is (-d, d), and 100 to its
        ' right adds (h, h). The corners run start, end, end offset, start offset.
        Dim d = 990 / Math.Sqrt(2), h = 100 / Math.Sqrt(2)
        Dim corners = {0, 0, -d, d, h - d, h + d, h, h}
        For i = 0 To 7
            Assert.Equal(corners(i), CDbl(solid.Split(" "c)(i + 1)), 6)
        Next
    End Sub

    ''' <summary>temp.txt's lines after 実行 on the line hp, with nami_.dat holding these values.</summary>
    Private Shared Function Drawn(hp As String, ParamArray dat() As String) As String()
        Using jw As New Jw(hp)
            jw.Write("nami_.dat", {Caption}.Concat(dat).ToArray())
            jw.Start("nami.exe", "/nami")
            jw.Click("実　行")
            Assert.True(jw.Ended())
            Return jw.Values("temp.txt")
        End Using
    End Function

    <Fact>
    Public Sub Nami_CancelClosesAndWritesNothing()
        Using jw As New Jw()
            ' The file's contents before the start are kept, to show that 中止 leaves it as it was.
            Dim dat = jw.Read("nami_.dat")
            jw.Start("nami.exe", "/nami")
            jw.Click("中　止")
            Assert.True(jw.Ended())
            Assert.Null(jw.Read("temp.txt"))
            Assert.Equal(dat, jw.Read("nami_.dat"))
        End Using
    End Sub

    <Fact>
    Public Sub Nami_TatamiEvenSpacingAndAColourKeptForTheNextStart()
        Using jw As New Jw("0 0 1000 0")
            jw.Write("nami_.dat", Caption, "100", "20", "30", "0", "0", "1", "0", "0", "0")
            jw.Start("nami.exe", "/nami")
            jw.Click("畳")
            jw.Click("均等変形")
            jw.Click("色選択")
            jw.Click("Color", Nothing, 15, 55)
            jw.Click("OK")
            jw.Click("実　行")
            Assert.True(jw.Ended())
            Assert.Equal({Caption, "54", "10", "15", "0", "0", "1", "1", "1", "0"}, jw.Values("nami_.dat"))
            ' (1000 - 2 x 10) / 15 rounds to 65 waves, so the pitch is stretched to 980 / 65.
            Assert.Contains("ci " & CStr(10 + 2 * 980 / 65) & " -10 10 ", jw.Read("temp.txt"))
            ' The colour picked in the Color dialog is written as lc10 255.
            Assert.Contains("lc10 255" & vbCrLf, jw.Read("temp.txt"))

            jw.Start("nami.exe", "/nami")
            jw.Click("実　行")
            Assert.True(jw.Ended())
            ' A second start with no clicks keeps that colour, though 255 is not among nami_.dat's
            ' saved values.
            Assert.Contains("lc10 255" & vbCrLf, jw.Read("temp.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub Nami_ResetsValuesOfZeroOrLessAndRefusesBadSizes()
        Using jw As New Jw()
            jw.Write("nami_.dat", Caption, "-5", "20", "30", "0", "0", "0", "0", "0", "0")
            jw.Start("nami.exe", "/nami")
            jw.Click("実　行")
            Assert.True(jw.Ended())
            ' -5 is not above zero, so the first value is saved back as 100, while 20 and 30 stay.
            Assert.Equal({Caption, "100", "20", "30"}, jw.Values("nami_.dat").Take(4))

            ' temp.txt from the first run is removed, so the Null check below sees only the
            ' refused run.
            File.Delete(Path.Combine(jw.Dir, "temp.txt"))
            ' Radius 30 with pitch 30 is refused with a message, which is answered before 中止.
            jw.Write("nami_.dat", Caption, "100", "30", "30", "0", "0", "0", "0", "0", "0")
            jw.Start("nami.exe", "/nami")
            jw.Click("実　行")
            jw.Answer()
            jw.Click("中　止")
            Assert.True(jw.Ended())
            Assert.Null(jw.Read("temp.txt"))
        End Using

        ' 均等変形 refuses a line too short for one pitch; unchecked, the count rounds up to 1.
        Using jw As New Jw("0 0 50 0")
            jw.Write("nami_.dat", Caption, "100", "20", "30", "0", "0", "0", "1", "0", "0")
            jw.Start("nami.exe", "/nami")
            jw.Click("実　行")
            jw.Answer()
            ' With 均等変形 set, (50 - 2 x 20) / 30 is under one pitch, so nothing is written yet.
            Assert.Null(jw.Read("temp.txt"))
            jw.Click("均等変形")
            jw.Click("実　行")
            Assert.True(jw.Ended())
            ' Unchecked, 0.33 is taken up to one wave; 80 is 20 + 2 x 30.
            Assert.Contains("ci 80 -20 20 ", jw.Read("temp.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub Nami_MissingSettingsGiveTheirMessageAndTheDialogStillOpens()
        Using jw As New Jw()
            File.Delete(Path.Combine(jw.Dir, "nami_.dat"))
            jw.Start("nami.exe", "/nami")
            jw.Answer()
            jw.Click("中　止")
            Assert.True(jw.Ended())
        End Using
    End Sub

    <Fact>
    Public Sub NamiLgswall_AppendsTheInsulationBetweenTheStudFacesAndEnds()
        Using jw As New Jw("0 0 1000 0")
            ' Start point D (3), LGS90 (3): the wave's top lies 90 above the line, radius 10.
            jw.Write("lgs_wall.dat", {"lgs_wall   ver 1.2.0.1", "3", "3"}.Concat(Enumerable.Repeat("0", 26)).ToArray())
            jw.Write("temp.txt", "0 0 1000 0")
            jw.Start("nami.exe", "/lgswall")
            Assert.True(jw.Ended())
            Dim temp = jw.Read("temp.txt")
            Assert.StartsWith("0 0 1000 0" & vbCrLf, temp)
            ' Centre 80 plus radius 10 reaches 90, the upper stud face when the lower face lies on
            ' the line.
            Assert.Contains("z1" & vbCrLf & "ci 10 80 10 ", temp)

            ' A different first line and only three lines append nothing, leaving temp.txt as it
            ' was written.
            jw.Write("lgs_wall.dat", "lgs", "3", "3")
            jw.Write("temp.txt", "0 0 1000 0")
            jw.Start("nami.exe", "/lgswall")
            Assert.True(jw.Ended())
            Assert.Equal("0 0 1000 0" & vbCrLf, jw.Read("temp.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub Nami_StartsOnlyWithItsSwitchAndJwcTemp()
        Using jw As New Jw()
            ' Without a switch, a message is answered; an unknown switch ends on its own; without
            ' jwc_temp.txt, /nami gives a message and draws nothing.
            jw.Start("nami.exe")
            jw.Answer()
            Assert.True(jw.Ended())

            jw.Start("nami.exe", "/x")
            Assert.True(jw.Ended(10))

            File.Delete(Path.Combine(jw.Dir, "jwc_temp.txt"))
            jw.Start("nami.exe", "/nami")
            jw.Answer()
            Assert.True(jw.Ended())
            Assert.Null(jw.Read("temp.txt"))
        End Using
    End Sub
End Class

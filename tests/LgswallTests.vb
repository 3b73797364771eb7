''' <summary>lgswall.exe as Jw_cad's batch starts it, restored from lgs_wall.dat and driven in its dialog.</summary>
Public Class LgswallTests

    Private Const Caption As String = "lgs_wall   ver 1.2.0.1"
    Private Const Width As Integer = 1071

    ''' <summary>
    ''' lgs_wall.dat in Save_Setting's order: start point C, LGS90, below PB 9.5 + PB 12.5, above
    ''' 耐水PB 12.5, both notes with LGSサイズ記入 above, 50 from each end, 断熱材作図, light parts,
    ''' the standard pitch, runners at their size; then the changes given as line number, value.
    ''' </summary>
    Private Shared Function Wall(ParamArray changes() As Object) As String()
        Dim lines = New Object() {Caption, 2, 3, 2, 2, 0, 9, 12, -1, 12, -1, -1, 1, 0, -1, 0, 0, 2, 3, 1, 2, 0, 0, 2, 2, 5, 6, "", "",
            True, False, False, False, False, True, True, False, True, True, True, False, 50, 50, True, 4, 1, 2, 7, False,
            2, 0, 2, 4, 3, 0, 2, 8, True, False, "", False, True}.Select(Function(v) CStr(v)).ToArray()
        For i = 0 To changes.Length - 1 Step 2
            lines(CInt(changes(i)) - 1) = CStr(changes(i + 1))
        Next
        Return lines
    End Function

    <Fact>
    Public Sub Lgswall_DrawsTheWallSavesTheDialogAndAppendsTheInsulation()
        Using jw As New Jw("0 0 3000 0")
            jw.Write("lgs_wall.dat", Wall())
            jw.Start("lgswall.exe")
            jw.Click("実　行")
            Assert.True(jw.Ended())
            Dim temp = jw.Read("temp.txt")
            ' Runners 1 beyond the stud faces at ±45, in the ランナー row's group, layer, colour and type.
            Assert.StartsWith(String.Join(vbCrLf, "lg2", "ly4", "lc3", "lt1", "0 46 3000 46", "0 -46 3000 -46", "ly3", "lc1", "lt1", "27.5 -45 72.5 -45"), temp)
            Assert.Contains("330.5 -45 375.5 -45", temp)
            Assert.Contains("2927.5 -45 2972.5 -45", temp)
            ' 耐水PB 12.5 above as 仕上材; PB 9.5 as 下地材 and PB 12.5 as 仕上材 below.
            Assert.Contains(String.Join(vbCrLf, "ly5", "lc2", "lt1", "0 45 3000 45", "3000 45 3000 57.5", "3000 57.5 0 57.5", "0 57.5 0 45", "ly8", "lc4", "0 -45 3000 -45"), temp)
            ' Each board is a closed rectangle. Above, 12.5 on the 45 face reaches 57.5; below,
            ' 9.5 reaches -54.5 and the next 12.5 reaches -67.
            Assert.Contains(String.Join(vbCrLf, "ly5", "lc2", "0 -54.5 3000 -54.5", "3000 -54.5 3000 -67"), temp)
            ' The notes 5 mm of paper at 1/50 beyond the outer faces, then the glass wool's attributes and nami's wave.
            Assert.Contains(String.Join(vbCrLf, "ly6", "1500 57.5 1500 307.5", "cn3", "ch 1500 307.5 1 0 LGS90 耐水PB12.5", "1500 -67 1500 -317", "cn3", "ch 1500 -317 1 0 PB9.5+12.5", "ly7", "lc5", "lt2", "z1", "ci "), temp)
            ' Centre 35 with radius 10 brings the wave to 45, the upper stud face of LGS90.
            Assert.Contains("ci 10 35 10 ", temp)
            ' A run with no changes in the dialog saves exactly the settings it started with.
            Assert.Equal(Wall(), jw.Values("lgs_wall.dat"))
        End Using
    End Sub

    <Fact>
    Public Sub Lgswall_DrawsDetailedReversedAndReinforcedStudsAtAPitchFromStartPointE()
        Using jw As New Jw("0 0 3000 0")
            jw.Write("lgs_wall.dat", Wall(2, 4, 29, 20, 4, -1, 5, -1, 13, -1, 14, -1, 30, False, 31, True, 33, True, 35, False,
                                          38, False, 39, False, 44, False, 49, True, 58, False, 59, True, 60, 600, 61, True, 62, False))
            jw.Start("lgswall.exe")
            jw.Click("実　行")
            Assert.True(jw.Ended())
            Dim temp = jw.Read("temp.txt")
            ' E: the upper face 20 above LGS90, so the studs lie from 20 to 110, runners on their faces.
            Assert.Contains("0 110 3000 110" & vbCrLf & "0 20 3000 20", temp)
            ' The first turned about its centre, the middle ones at 600 from it in detail (with lips),
            ' and the opening reinforcement channel last.
            Assert.Contains("72.5 110 27.5 110", temp)
            ' 600 from the first centre at 50 puts the next stud's centre at 650, from 627.5 to
            ' 672.5, and its lip rises 10 to 30; the third stud centres at 1250.
            Assert.Contains("627.5 20 672.5 20" & vbCrLf & "672.5 20 672.5 30", temp)
            Assert.Contains("1227.5 20 1272.5 20", temp)
            ' The reinforcement channel is 40 wide and centred at 2950 like the last stud, with a
            ' lip of 2.3.
            Assert.Contains("2930 20 2970 20" & vbCrLf & "2970 20 2970 22.3", temp)
            Assert.DoesNotContain("z1", temp)
        End Using
    End Sub

    <Fact>
    Public Sub Lgswall_StartPointAEnablesItsOffsetWhichTakesDigitsOnly()
        Using jw As New Jw("0 0 3000 0")
            jw.Write("lgs_wall.dat", Wall(44, False))
            jw.Start("lgswall.exe")
            jw.ClickAt(Caption, Width, 167, 26, 46, 20)
            jw.Keys("Up", "Up", "Return")
            jw.ClickAt(Caption, Width, 204, 69, 38, 19)
            jw.Type("3x0")
            jw.Click("実　行")
            Assert.True(jw.Ended())
            ' Runners 1 outside the faces at -30 and -120 show the studs lying 30 to 120 below the
            ' line, 90 deep for LGS90.
            Assert.Contains("0 -29 3000 -29" & vbCrLf & "0 -121 3000 -121", jw.Read("temp.txt"))
            Assert.Equal(Wall(44, False, 2, 0, 28, 30), jw.Values("lgs_wall.dat"))
        End Using
    End Sub

    <Fact>
    Public Sub Lgswall_LGS125TakesNoOpeningReinforcement()
        Using jw As New Jw("0 0 3000 0")
            jw.Write("lgs_wall.dat", Wall(3, 4, 30, False, 32, True, 44, False))
            jw.Start("lgswall.exe")
            jw.ClickAt(Caption, Width, 412, 129, 80, 20)
            jw.Keys("Down")
            jw.Answer()
            jw.Click("実　行")
            Assert.True(jw.Ended())
            ' The stud face at -62.5, half of 125, shows start point C centring the wider stud on
            ' the line, as it put LGS90's faces at ±45.
            Assert.Contains("ly3" & vbCrLf & "lc1" & vbCrLf & "lt1" & vbCrLf & "27.5 -62.5 72.5 -62.5", jw.Read("temp.txt"))
            Assert.Equal(Wall(3, 5, 30, True, 32, False, 44, False), jw.Values("lgs_wall.dat"))
        End Using
    End Sub

    <Fact>
    Public Sub Lgswall_InputChecksStopWithTheirMessages()
        Using jw As New Jw("0 0 3000 0")
            For Each dat In {Wall(2, -1), Wall(2, 4, 29, "１2"), Wall(2, 4, 29, "a"), Wall(40, False)}
                jw.Write("lgs_wall.dat", dat)
                jw.Start("lgswall.exe")
                jw.Click("実　行")
                jw.Answer(If(dat(39) = "False", "No", "OK"))
                jw.Click("中　止")
                Assert.True(jw.Ended())
                ' No temp.txt and unchanged settings show that a failed check writes neither file.
                Assert.Null(jw.Read("temp.txt"))
                Assert.Equal(dat, jw.Values("lgs_wall.dat"))
            Next

            ' LGS□20 refuses the left opening reinforcement and switches it to 図と同向き.
            jw.Write("lgs_wall.dat", Wall(3, 6, 30, False, 32, True, 44, False))
            jw.Start("lgswall.exe")
            jw.Click("実　行")
            jw.Answer()
            jw.Click("実　行")
            Assert.True(jw.Ended())
            Assert.Equal(Wall(3, 6, 44, False), jw.Values("lgs_wall.dat"))
        End Using
    End Sub

    <Fact>
    Public Sub Lgswall_AsksAtCoarseScalesAndNoEndsIt()
        Using jw As New Jw("0 0 3000 0", 100)
            jw.Write("lgs_wall.dat", Wall())
            jw.Start("lgswall.exe")
            jw.Click("実　行")
            ' Answering No to the question ends the run with no temp.txt and the settings
            ' unchanged.
            jw.Answer("No")
            Assert.True(jw.Ended())
            Assert.Null(jw.Read("temp.txt"))
            Assert.Equal(Wall(), jw.Values("lgs_wall.dat"))
        End Using
    End Sub

    <Fact>
    Public Sub Lgswall_StartsFromJwcTempInJwCadsColoursAndCancelWritesNothing()
        Using jw As New Jw(Nothing)
            jw.Start("lgswall.exe")
            ' With Nothing as the line, one answered message ends the run.
            jw.Answer()
            Assert.True(jw.Ended())
        End Using

        Using jw As New Jw("0 0 3000 0")
            ' Jw_cad's background, yellow, behind the colour combos.
            jw.Write(".mono/registry/CurrentUser/software/jw_cad/jw_win/values.xml",
                     "<values>" & String.Concat(Enumerable.Range(0, 10).Select(Function(i) "<value name=""Color0" & i & """ type=""int"">" & If(i = 0, &HFFFF, 255) & "</value>")) & "</values>")
            jw.Write("lgs_wall.dat", Wall())
            jw.Start("lgswall.exe")
            ' Color00 is &HFFFF, which as a Windows colour value has red and green at FF and blue
            ' at 0, giving the #FFFF00 expected here.
            Assert.Equal("#FFFF00", jw.Pixel("ＬＧＳ", 60, 7))
            jw.Click("中　止")
            Assert.True(jw.Ended())
            Assert.Null(jw.Read("temp.txt"))

            ' Without lgs_wall.dat the dialog keeps the designer's defaults: no start point.
            File.Delete(Path.Combine(jw.Dir, "lgs_wall.dat"))
            jw.Start("lgswall.exe")
            jw.Click("実　行")
            jw.Answer()
            jw.Click("中　止")
            Assert.True(jw.Ended())
            ' A cancel after the failed check leaves no settings file behind.
            Assert.Null(jw.Read("lgs_wall.dat"))
        End Using
    End Sub

    <Fact>
    Public Sub Lgswall_SwapExchangesTheBoardsOfTheTwoSides()
        Using jw As New Jw("0 0 3000 0")
            jw.Write("lgs_wall.dat", Wall(44, False))
            jw.Start("lgswall.exe")
            jw.Click("中外入替")
            jw.Click("実　行")
            Assert.True(jw.Ended())
            ' The upper note now sits at 317, that is 45 + 9.5 + 12.5 + 250. The lower side's face
            ' is at -57.5, and its note is 250 further out at -307.5.
            Assert.Contains("ch 1500 317 1 0 LGS90 PB9.5+12.5" & vbCrLf & "1500 -57.5 1500 -307.5", jw.Read("temp.txt"))
            Assert.Contains("ch 1500 -307.5 1 0 耐水PB12.5", jw.Read("temp.txt"))
            Assert.Equal(Wall(44, False, 4, 1, 5, 0, 6, -1, 7, 12, 8, -1, 9, -1, 10, 9, 11, 12, 12, -1, 13, 2, 14, 2, 15, 0), jw.Values("lgs_wall.dat"))
        End Using
    End Sub

    <Fact>
    Public Sub Lgswall_GroupLayerButtonGivesEveryRowTheLGSRowsGroup()
        Using jw As New Jw("0 0 3000 0")
            jw.Write("lgs_wall.dat", Wall(18, 5))
            jw.Start("lgswall.exe")
            jw.Click("グループレイヤを、LGSのグループレイヤと同じにする。")
            jw.Click("実　行")
            Assert.True(jw.Ended())
            Assert.StartsWith("lg5" & vbCrLf, jw.Read("temp.txt"))
            Assert.Equal(Wall(18, 5, 24, 5, 25, 5, 47, 5, 52, 5, 56, 5), jw.Values("lgs_wall.dat"))
        End Using
    End Sub

    <Fact>
    Public Sub Lgswall_StartPointOnThePictureSelectsItInTheCombo()
        Using jw As New Jw("0 0 3000 0")
            jw.Write("lgs_wall.dat", Wall(44, False))
            jw.Start("lgswall.exe")
            jw.ClickAt(Caption, Width, 228, 160, 14, 13)
            jw.Click("実　行")
            Assert.True(jw.Ended())
            Assert.Contains("0 91 3000 91" & vbCrLf & "0 -1 3000 -1", jw.Read("temp.txt"))
            Assert.Equal(Wall(44, False, 2, 3), jw.Values("lgs_wall.dat"))
        End Using
    End Sub

    <Fact>
    Public Sub Lgswall_APitchNotAboveZeroKeepsTheFocusInItsBox()
        Using jw As New Jw("0 0 3000 0")
            jw.Write("lgs_wall.dat", Wall(44, False))
            jw.Start("lgswall.exe")
            jw.Click("ピッチの指定")
            jw.ClickAt(Caption, Width, 677 + 247, 246 + 24, 84, 19)
            ' A pitch of 0 gets a message on leaving the box and again on 実行. Each is answered,
            ' and then the box is corrected.
            jw.Type("0")
            jw.ClickAt(Caption, Width, 73, 524, 36, 19)
            jw.Answer()
            jw.Click("実　行")
            jw.Answer()
            jw.ClickAt(Caption, Width, 677 + 247, 246 + 24, 84, 19)
            ' End and BackSpace remove the typed 0 before 450 goes in.
            jw.Keys("End", "BackSpace")
            jw.Type("450")
            jw.Click("実　行")
            Assert.True(jw.Ended())
            Assert.Contains("477.5 -45 522.5 -45", jw.Read("temp.txt"))
            Assert.Equal(Wall(44, False, 58, False, 59, True, 60, 450), jw.Values("lgs_wall.dat"))
        End Using
    End Sub
End Class

''' <summary>jwc_tenp_read, the reader of jwc_temp.txt and of part-data files in its form.</summary>
Public Class ReaderTests

    Private Shared Function Read(ParamArray lines() As String) As nami.jwc_tenp_read
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllLines(file, lines)
        Dim cl As New nami.jwc_tenp_read
        ' Jwc_Temp_Get must return True. The file is deleted before returning, so the tests read
        ' the elements from the object, not from the file.
        Assert.True(cl.Jwc_Temp_Get(file, 0))
        IO.File.Delete(file)
        Return cl
    End Function

    <Fact>
    Public Sub Reader_TakesTheHeaderAndEachElementWithTheAttributesInForce()
        With Read("hq", "hs 1 100 50", "lg1", "ly4", "hp1 -120.5 300", "hp2 2879.5 300", "# 1 2 3 4",
                  "lc3", "lt2", "0 0 10 0", "ci 5 5 2", "lc4", "ci 1 2 3 0 90 1 45", "ch 0 0 1 0 text").JwcTempData
            ' lg1 makes strDefGlay "1", read as hex 1; plus 1 gives index 2, the hs line's second
            ' number, 100.
            Assert.Equal("100", .SudtHeader.strHs(CInt(CDbl("&H" & .SudtHeader.strDefGlay) + 1)))
            ' strHp's first index is the coordinate, x or y, and its second is the hp number.
            Assert.Equal({"-120.5", "300", "2879.5", "300"}, {.SudtHeader.strHp(1, 1), .SudtHeader.strHp(2, 1), .SudtHeader.strHp(1, 2), .SudtHeader.strHp(2, 2)})
            ' The one plain line lands at index 1; the # line adds no element.
            Assert.Equal(1, UBound(.SudtSen))
            ' The line takes the lc3 and lt2 set before it.
            Assert.Equal({0.0, 0, 10, 0, 3, 2}, {.SudtSen(1).dblX1, .SudtSen(1).dblY1, .SudtSen(1).dblX2, .SudtSen(1).dblY2, .SudtSen(1).shtPenColor, .SudtSen(1).shtType})
            Assert.Equal(2, UBound(.SudtEnko))
            With .SudtEnko(1)
                ' Three numbers give a full circle, with flag 1.
                Assert.Equal({5.0, 5, 2, 1, 3, 2}, {.dblX1, .dblY1, .dblHankei, .bytZenenFlag, .shtPenColor, .shtType})
            End With
            With .SudtEnko(2)
                ' Seven numbers give an arc with flag 0, in the lc4 set after the first circle.
                Assert.Equal({1.0, 2, 3, 0, 90, 1, 45, 0, 4}, {.dblX1, .dblY1, .dblHankei, .dblS_kaku, .dblE_kaku, .dblHenpei, .dblKatamuki, .bytZenenFlag, .shtPenColor})
            End With
        End With
    End Sub

    <Fact>
    Public Sub Reader_RefusesAMissingFileAndLeavesNoElementsAtUpperBoundZero()
        Assert.False(New nami.jwc_tenp_read().Jwc_Temp_Get(Path.Combine(Path.GetTempPath(), "none", "jwc_temp.txt"), 0))
        With Read("hq", "lg0").JwcTempData
            ' With no elements, both arrays end at upper bound 0.
            Assert.Equal(0, UBound(.SudtSen))
            Assert.Equal(0, UBound(.SudtEnko))
        End With
    End Sub
End Class

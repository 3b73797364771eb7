''' <summary>
''' Reads Jw_cad's handover file (jwc_temp.txt), or a part-data file written in the same form:
''' the header lines (hs, lg, hp) and the line and circle elements with the colour and line type
''' in force for each. Index 0 of the element arrays is never used.
''' </summary>
Public Class jwc_tenp_read

    ''' <summary>
    ''' Each hp line's items go in strHp(i, n): n is the number after "hp" (1 to 9) and i is the
    ''' item (1 = X, 2 = Y). Row 0 and column 0 stay unused.
    ''' </summary>
    Public Structure udtHeader
        Public strHs() As String            'hs行（(0)="hs"、(n+1)=グループnの縮尺）
        Public strDefGlay As String         '書込みレイヤグループ（16進1桁）
        Public strHp(,) As String           'hpn行のi番目の項目（1=X、2=Y）
    End Structure

    Public Structure udtSen
        Public dblX1 As Double
        Public dblY1 As Double
        Public dblX2 As Double
        Public dblY2 As Double
        ''' <summary>
        ''' Taken from the last lc and lt lines read before this element, or 1 when none came before
        ''' it.
        ''' </summary>
        Public shtPenColor As Short
        Public shtType As Short
    End Structure

    Public Structure udtEnko
        Public dblX1 As Double              '中心X
        Public dblY1 As Double              '中心Y
        Public dblHankei As Double
        Public dblS_kaku As Double
        Public dblE_kaku As Double
        ''' <summary>
        ''' These four stay 0 for a full circle, which is when the ci line has fewer than eight
        ''' items.
        ''' </summary>
        Public dblHenpei As Double
        Public dblKatamuki As Double
        Public bytZenenFlag As Byte         '1=全円
        Public shtPenColor As Short
        Public shtType As Short
    End Structure

    Public Structure udtJwcTemp
        Public SudtHeader As udtHeader
        Public SudtSen() As udtSen
        Public SudtEnko() As udtEnko
    End Structure

    Public JwcTempData As udtJwcTemp

    ''' <summary>
    ''' Reads the whole file (mode 0). Returns False when the file cannot be read.
    ''' </summary>
    Public Function Jwc_Temp_Get(ByVal strFile As String, ByVal intMode As Integer) As Boolean
        Dim strLines() As String
        Dim strItem() As String
        ' lc and lt set the state that every later element takes, until the next lc or lt line
        ' changes it.
        Dim shtColor As Short = 1
        Dim shtType As Short = 1
        Dim intNo As Integer

        Try
            ' On any read failure, the function returns False and JwcTempData keeps its previous
            ' contents.
            strLines = System.IO.File.ReadAllLines(strFile, System.Text.Encoding.GetEncoding("Shift_JIS"))
        Catch ex As Exception
            Return False
        End Try

        With JwcTempData
            ' Each call resets the data. With no hs line in the file, strHs holds only "hs" and no
            ' scales.
            .SudtHeader.strHs = New String() {"hs"}
            .SudtHeader.strDefGlay = "0"
            ReDim .SudtHeader.strHp(2, 9)
            ' One unused element 0 makes UBound equal the element count, so 0 means none were
            ' read.
            ReDim .SudtSen(0)
            ReDim .SudtEnko(0)

            For Each strLine As String In strLines
                ' Runs of spaces and tabs count as one separator. Blank lines and lines starting
                ' with "#" are skipped.
                strItem = strLine.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
                If strItem.Length = 0 OrElse strItem(0).StartsWith("#") Then Continue For

                If strItem(0) = "hs" Then
                    .SudtHeader.strHs = strItem
                ElseIf strItem(0).StartsWith("lg") Then
                    ' Mid from character 3 drops the two-letter tag, so "lg0" gives "0".
                    .SudtHeader.strDefGlay = Mid(strItem(0), 3)
                ElseIf strItem(0).StartsWith("lc") Then
                    ' Val reads the leading number, so "lc5" gives 5. A tag with no number gives
                    ' 0.
                    shtColor = CShort(Val(Mid(strItem(0), 3)))
                ElseIf strItem(0).StartsWith("lt") Then
                    shtType = CShort(Val(Mid(strItem(0), 3)))
                ElseIf strItem(0).StartsWith("hp") Then
                    ' "hp2 1000 0" sets strHp(1,2)="1000" and strHp(2,2)="0". Numbers outside 1 to
                    ' 9 are ignored.
                    intNo = CInt(Val(Mid(strItem(0), 3)))
                    If intNo >= 1 And intNo <= 9 Then
                        For i As Integer = 1 To Math.Min(2, strItem.Length - 1)
                            .SudtHeader.strHp(i, intNo) = strItem(i)
                        Next
                    End If
                ElseIf strItem(0) = "ci" And strItem.Length >= 4 Then
                    ' Each element grows the array by one, so reading n elements copies the array
                    ' n times.
                    ReDim Preserve .SudtEnko(UBound(.SudtEnko) + 1)
                    With .SudtEnko(UBound(.SudtEnko))
                        .dblX1 = Val(strItem(1))
                        .dblY1 = Val(strItem(2))
                        .dblHankei = Val(strItem(3))
                        ' Items 4 to 7 are taken as start angle, end angle, flatness and tilt.
                        If strItem.Length >= 8 Then
                            .dblS_kaku = Val(strItem(4))
                            .dblE_kaku = Val(strItem(5))
                            .dblHenpei = Val(strItem(6))
                            .dblKatamuki = Val(strItem(7))
                        Else
                            .bytZenenFlag = 1
                        End If
                        .shtPenColor = shtColor
                        .shtType = shtType
                    End With
                ElseIf strItem.Length = 4 AndAlso IsNumeric(strItem(0)) Then
                    ' A line element is exactly four items whose first is numeric, e.g. "0 0 1000
                    ' 0".
                    ReDim Preserve .SudtSen(UBound(.SudtSen) + 1)
                    With .SudtSen(UBound(.SudtSen))
                        .dblX1 = Val(strItem(0))
                        .dblY1 = Val(strItem(1))
                        .dblX2 = Val(strItem(2))
                        .dblY2 = Val(strItem(3))
                        .shtPenColor = shtColor
                        .shtType = shtType
                    End With
                End If
            Next
        End With

        ' True only means the file was read. A file with no elements still returns True.
        Return True
    End Function

End Class

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '壁の座標系（原点＝指示点１、＋X＝指示点２方向、＋Y＝その左側（TextBox3の側））
    Private dblKitenX As Double
    Private dblKitenY As Double
    Private dblWallKaku As Double                   '指示点１から指示点２への角度
    Private dblWallL As Double                      '指示点１から指示点２までの長さ

#Region "作図"
    ''' <summary>
    ''' Writes the wall into strWbuff: runners, studs, boards and finish notes, each with its row's
    ''' group, layer, colour and line type. Every point is turned by the direction of hp1 to hp2.
    ''' </summary>
    Private Sub works()
        Dim dblS As Double              'スタッドの見込み
        Dim dblYu As Double             'スタッドの上面
        Dim dblYd As Double             'スタッドの下面
        Dim dblRunner As Double         'ランナーの面（スタッドの面から）
        Dim dblPitch As Double
        Dim dblX As Double
        Dim dblOuterU As Double         '上側の外面
        Dim dblOuterD As Double         '下側の外面
        Dim Lgs As New jwc_tenp_read
        Dim Hokyo As New jwc_tenp_read

        With CL.JwcTempData.SudtHeader
            dblKitenX = Val(.strHp(1, 1))
            dblKitenY = Val(.strHp(2, 1))
            dblWallL = Math.Sqrt((Val(.strHp(1, 2)) - dblKitenX) ^ 2 + (Val(.strHp(2, 2)) - dblKitenY) ^ 2)
            dblWallKaku = Math.Atan2(Val(.strHp(2, 2)) - dblKitenY, Val(.strHp(1, 2)) - dblKitenX) * 180 / Math.PI
        End With

        ' The number in the type's name is the stud's depth: LGS50 gives 50, LGS□100 gives 100.
        dblS = Val(Replace(Mid(ComboBox2.Text, 4), "□", ""))

        '基点の指定（nami.exe /lgswall の起点と同じ）
        Select Case ComboBox1.SelectedIndex
            Case 0
                dblYu = -Val(TextBox1.Text)
            Case 1
                dblYu = 0
            Case 2
                dblYu = dblS / 2
            Case 3
                dblYu = dblS
            Case 4
                dblYu = dblS + Val(TextBox2.Text)
        End Select
        dblYd = dblYu - dblS

        'ランナー（ランナーサイズは見込み＋2）
        If RadioButton17.Checked Then
            dblRunner = 1
        End If
        WriteGLay(ComboBox22.SelectedIndex)
        WriteLay(ComboBox23.SelectedIndex)
        WallLine(New Double() {0, dblYu + dblRunner, dblWallL, dblYu + dblRunner}, ComboBox19.SelectedIndex + 1, ComboBox20.SelectedIndex + 1)
        WallLine(New Double() {0, dblYd - dblRunner, dblWallL, dblYd - dblRunner}, ComboBox19.SelectedIndex + 1, ComboBox20.SelectedIndex + 1)

        'スタッド（最初＝左の指定、最後＝右の指定、その間＝中間の指定）
        WriteGLay(ComboBox26.SelectedIndex)
        WriteLay(ComboBox27.SelectedIndex)
        Lgs.Jwc_Temp_Get(strFoldName & strSubFoldName & "lgs" & ComboBox2.SelectedIndex & ".txt", 0)
        Hokyo.Jwc_Temp_Get(strFoldName & strSubFoldName & "hokyo" & ComboBox2.SelectedIndex & ".txt", 0)
        If RadioButton15.Checked Then
            dblPitch = Val(TextBox7.Text)
        Else
            dblPitch = 303
        End If

        If RadioButton3.Checked Then
            DrawStud(Hokyo, dblHanareL, dblYu - dblS / 2, False)
        Else
            DrawStud(Lgs, dblHanareL, dblYu - dblS / 2, RadioButton2.Checked)
        End If
        dblX = dblHanareL + dblPitch
        Do While dblX < dblWallL - dblHanareR
            DrawStud(Lgs, dblX, dblYu - dblS / 2, RadioButton8.Checked)
            dblX = dblX + dblPitch
        Loop
        If RadioButton4.Checked Then
            DrawStud(Hokyo, dblWallL - dblHanareR, dblYu - dblS / 2, False)
        Else
            DrawStud(Lgs, dblWallL - dblHanareR, dblYu - dblS / 2, RadioButton5.Checked)
        End If

        'ボード（上側：12/9, 13/10, 14/11、下側：3/6, 4/7, 5/8。スタッド側から外へ）
        dblOuterU = DrawBoards(dblYu, 1, New ComboBox() {ComboBox12, ComboBox13, ComboBox14}, New ComboBox() {ComboBox9, ComboBox10, ComboBox11})
        dblOuterD = DrawBoards(dblYd, -1, New ComboBox() {ComboBox3, ComboBox4, ComboBox5}, New ComboBox() {ComboBox6, ComboBox7, ComboBox8})

        '仕上表記
        If CheckBox1.Checked Then
            DrawNote(TextBox3.Text, dblOuterU, 1)
        End If
        If CheckBox2.Checked Then
            DrawNote(TextBox4.Text, dblOuterD, -1)
        End If

        '断熱材作図：nami.exeが追記する波形はグラスウールの属性で
        If CheckBox3.Checked Then
            WriteGLay(ComboBox17.SelectedIndex)
            WriteLay(ComboBox18.SelectedIndex)
            MakeLine(0, 0, New Double() {}, ComboBox15.SelectedIndex + 1, ComboBox16.SelectedIndex + 1, 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Writes the lines through the points given in the wall's frame: moved to hp1, then turned.
    ''' </summary>
    Private Sub WallLine(ByVal dblPoints() As Double, ByVal intColorNo As Integer, ByVal intLineNo As Integer)
        For j As Integer = 0 To dblPoints.Length - 2 Step 2
            dblPoints(j) = dblPoints(j) + dblKitenX
            dblPoints(j + 1) = dblPoints(j + 1) + dblKitenY
        Next
        MakeLine(dblKitenX, dblKitenY, dblPoints, intColorNo, intLineNo, dblWallKaku, 0)
    End Sub

    ''' <summary>
    ''' Draws a stud section, centred at (dblX, dblY) of the wall's frame, as stored or turned 180°.
    ''' A part file that could not be read draws nothing.
    ''' </summary>
    Private Sub DrawStud(ByVal Part As jwc_tenp_read, ByVal dblX As Double, ByVal dblY As Double, ByVal blnGyaku As Boolean)
        Dim dblPx As Double = dblKitenX + dblX
        Dim dblPy As Double = dblKitenY + dblY

        If Part.JwcTempData.SudtSen Is Nothing Then Exit Sub
        Call MojiRotation(dblKitenX, dblKitenY, dblPx, dblPy, dblWallKaku)
        If blnGyaku Then
            Element_Data_Set(Part, dblPx, dblPy, dblWallKaku + 180, 0, 0, ComboBox25.SelectedIndex + 1, ComboBox21.SelectedIndex + 1)
        Else
            Element_Data_Set(Part, dblPx, dblPy, dblWallKaku, 0, 0, ComboBox25.SelectedIndex + 1, ComboBox21.SelectedIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' Draws one side's boards from the stud face dblY outward (intMuki 1 up, -1 down), each as a
    ''' rectangle as thick as its thickness item. The outermost takes the 仕上材 row, those inside it
    ''' the 下地材 row. Returns the outer face.
    ''' </summary>
    Private Function DrawBoards(ByVal dblY As Double, ByVal intMuki As Integer, ByVal Zai() As ComboBox, ByVal Atsu() As ComboBox) As Double
        Dim intLast As Integer = -1
        Dim dblT As Double

        For i As Integer = 0 To 2
            If Zai(i).SelectedIndex > 0 Then intLast = i
        Next
        For i As Integer = 0 To intLast
            If Zai(i).SelectedIndex > 0 Then
                dblT = Val(Atsu(i).Text) * intMuki
                If i = intLast Then
                    '仕上材
                    WriteGLay(ComboBox32.SelectedIndex)
                    WriteLay(ComboBox34.SelectedIndex)
                    WallLine(New Double() {0, dblY, dblWallL, dblY, dblWallL, dblY + dblT, 0, dblY + dblT, 0, dblY}, ComboBox28.SelectedIndex + 1, ComboBox30.SelectedIndex + 1)
                Else
                    '下地材
                    WriteGLay(ComboBox37.SelectedIndex)
                    WriteLay(ComboBox38.SelectedIndex)
                    WallLine(New Double() {0, dblY, dblWallL, dblY, dblWallL, dblY + dblT, 0, dblY + dblT, 0, dblY}, ComboBox24.SelectedIndex + 1, ComboBox36.SelectedIndex + 1)
                End If
                dblY = dblY + dblT
            End If
        Next
        Return dblY
    End Function

    ''' <summary>
    ''' Writes a finish note along the wall at its middle, 5 mm of paper beyond the outer face dblY
    ''' (intMuki 1 above, -1 below), with a leader line from the face to the text.
    ''' </summary>
    Private Sub DrawNote(ByVal strText As String, ByVal dblY As Double, ByVal intMuki As Integer)
        Dim dblGap As Double = 5 * intGlayScale * intMuki
        Dim dblPx As Double = dblKitenX + dblWallL / 2
        Dim dblPy As Double = dblKitenY + dblY + dblGap

        WriteGLay(ComboBox33.SelectedIndex)
        WriteLay(ComboBox35.SelectedIndex)
        WallLine(New Double() {dblWallL / 2, dblY, dblWallL / 2, dblY + dblGap}, 0, ComboBox31.SelectedIndex + 1)
        If ComboBox29.SelectedIndex >= 0 Then
            strWbuff.Append("cn" & CStr(ComboBox29.SelectedIndex + 1) & vbCrLf)
        End If
        Call MojiRotation(dblKitenX, dblKitenY, dblPx, dblPy, dblWallKaku)
        strWbuff.Append("ch " & CStr(dblPx) & " " & CStr(dblPy) & " " & CStr(Math.Cos(dblWallKaku * Math.PI / 180)) & " " & CStr(Math.Sin(dblWallKaku * Math.PI / 180)) & " " & strText & vbCrLf)
    End Sub
#End Region

#Region "座標変換"
    ''' <summary>
    ''' Turns the point (dblX, dblY) about (dblCx, dblCy) by dblKakudo degrees, counter-clockwise.
    ''' </summary>
    Private Sub MojiRotation(ByVal dblCx As Double, ByVal dblCy As Double, ByRef dblX As Double, ByRef dblY As Double, ByVal dblKakudo As Double)
        Dim dblRad As Double = dblKakudo * Math.PI / 180
        Dim dblDx As Double = dblX - dblCx
        Dim dblDy As Double = dblY - dblCy

        dblX = dblCx + Math.Cos(dblRad) * dblDx - Math.Sin(dblRad) * dblDy
        dblY = dblCy + Math.Sin(dblRad) * dblDx + Math.Cos(dblRad) * dblDy
    End Sub

    ''' <summary>
    ''' Mirrors the point (dblX, dblY): "X" in the line y = dblKy, "Y" in the line x = dblKx.
    ''' </summary>
    Private Sub HantenModel(ByVal dblKx As Double, ByVal dblKy As Double, ByRef dblX As Double, ByRef dblY As Double, ByVal strJiku As String)
        Select Case strJiku
            Case "X"
                dblY = 2 * dblKy - dblY
            Case "Y"
                dblX = 2 * dblKx - dblX
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Runs nami.exe /lgswall from the same folder and waits for it, so that its insulation wave is
    ''' appended to the temp.txt just written.
    ''' </summary>
    Private Sub Trance_Nami()
        Dim Nami As Process = Process.Start(strFoldName & "nami.exe", "/lgswall")
        Nami.WaitForExit()
    End Sub

End Class

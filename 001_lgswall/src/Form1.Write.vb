' Saves the form's settings to a text file and builds the drawing command text that the rest of
' the form writes out. Small writers append layer, group-layer, colour, line-type and coordinate
' lines to the shared buffer strWbuff. They skip a command when the cached udtLayNo, udtGlayNo,
' udtColorNo or udtLineNo already holds that value. Element_Data_Set places a template's lines and
' arcs, and MakeLine places a point list as joined segments; both pass the points through
' HantenModel or MojiRotation first. The event handlers keep the board combos of both sides in a
' chain that enables or clears the next layer, and rebuild the two wall labels in TextBox3 and
' TextBox4 after every change.
Option Explicit On

Imports System.IO
Imports System.Math
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.Win32


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "設定"
    ''' <summary>
    ''' Writes one value per line in a fixed order: caption, combo indices, text box contents, then
    ''' True/False states. Nothing in the file labels a value, so a field is found only by its
    ''' position, and adding, removing or moving a line shifts every value after it. OpenMode.Output
    ''' replaces any existing file rather than appending.
    ''' </summary>
    Private Sub Save_Setting()
        Dim FileNum As Short
        Try
            FileNum = FreeFile()   '空いているファイルナンバーの取得（lgs_wall.dat）
            ' The folder and file name are joined directly, so strFoldName must already end in a
            ' path separator.
            FileOpen(FileNum, strFoldName & "lgs_wall.dat", OpenMode.Output, OpenAccess.Write)
            PrintLine(FileNum, Text)
            ' SelectedIndex is -1 when nothing is chosen, and that -1 is written as it stands.
            PrintLine(FileNum, ComboBox1.SelectedIndex) '引き込み寸法
            PrintLine(FileNum, ComboBox2.SelectedIndex) '($)開口幅リスト
            PrintLine(FileNum, ComboBox3.SelectedIndex) 'X+方向寸法１
            PrintLine(FileNum, ComboBox4.SelectedIndex) 'X+方向寸法２
            PrintLine(FileNum, ComboBox5.SelectedIndex) 'X+方向寸法３
            PrintLine(FileNum, ComboBox6.SelectedIndex) 'X+方向寸法１
            PrintLine(FileNum, ComboBox7.SelectedIndex) 'X+方向寸法２
            PrintLine(FileNum, ComboBox8.SelectedIndex) 'X+方向寸法３
            PrintLine(FileNum, ComboBox9.SelectedIndex) 'X-方向寸法１
            PrintLine(FileNum, ComboBox10.SelectedIndex) 'X-方向寸法２
            PrintLine(FileNum, ComboBox11.SelectedIndex) 'X-方向寸法３
            PrintLine(FileNum, ComboBox12.SelectedIndex) 'X-方向寸法１
            PrintLine(FileNum, ComboBox13.SelectedIndex) 'X-方向寸法２
            PrintLine(FileNum, ComboBox14.SelectedIndex) 'X-方向寸法３
            PrintLine(FileNum, ComboBox21.SelectedIndex) '引き込み鉄筋量 (1)
            PrintLine(FileNum, ComboBox25.SelectedIndex) '鉄筋の指定  (1)
            PrintLine(FileNum, ComboBox26.SelectedIndex) 'タイプ  (1)
            PrintLine(FileNum, ComboBox27.SelectedIndex) '型筋のタイプ(C) (1)
            PrintLine(FileNum, ComboBox28.SelectedIndex) '鉄筋量  (1)
            PrintLine(FileNum, ComboBox29.SelectedIndex) '鉄筋の指定  (2)
            PrintLine(FileNum, ComboBox30.SelectedIndex) 'タイプ  (2)
            PrintLine(FileNum, ComboBox31.SelectedIndex) '型筋のタイプ(C)  (2)
            PrintLine(FileNum, ComboBox32.SelectedIndex) '鉄筋量  (2)
            PrintLine(FileNum, ComboBox33.SelectedIndex) '鉄筋の指定  (3)
            PrintLine(FileNum, ComboBox34.SelectedIndex) 'タイプ  (3)
            PrintLine(FileNum, ComboBox35.SelectedIndex) '型筋のタイプ(C)  (3)
            PrintLine(FileNum, TextBox1.Text) 'X+方向最小寸法
            PrintLine(FileNum, TextBox2.Text) 'X-方向最小寸法
            PrintLine(FileNum, RadioButton1.Checked) '開口 無し
            PrintLine(FileNum, RadioButton2.Checked) '開口 あり
            PrintLine(FileNum, RadioButton3.Checked) '補強筋 無し
            PrintLine(FileNum, RadioButton4.Checked) '補強筋 あり
            PrintLine(FileNum, RadioButton5.Checked) '補強筋位置 開口まで
            PrintLine(FileNum, RadioButton6.Checked) '補強筋位置 開口横
            PrintLine(FileNum, RadioButton7.Checked) '開口位置 端部より
            PrintLine(FileNum, RadioButton8.Checked) '開口位置 中央より
            PrintLine(FileNum, CheckBox1.Checked)   '釘打ち
            PrintLine(FileNum, CheckBox2.Checked)   '図面作成時最新データを取り込む
            PrintLine(FileNum, CheckBox4.Checked)   '縦筋符号をタイプ別に分ける  X+
            PrintLine(FileNum, CheckBox5.Checked)   '縦筋符号をタイプ別に分ける  X-
            PrintLine(FileNum, TextBox5.Text)       '開口幅  X+
            PrintLine(FileNum, TextBox6.Text)       '開口幅　X-
            PrintLine(FileNum, CheckBox3.Checked)   '図面作成時最新データを取り込む
            PrintLine(FileNum, ComboBox15.SelectedIndex)   'スタート×方向寸法1
            PrintLine(FileNum, ComboBox16.SelectedIndex)   'スタート×方向寸法2
            PrintLine(FileNum, ComboBox17.SelectedIndex)   'スタート×方向寸法3
            PrintLine(FileNum, ComboBox18.SelectedIndex)   'スタート×方向寸法4
            PrintLine(FileNum, CheckBox6.Checked)   'スタート＋方向開口部寸法シンボルを表示する
            PrintLine(FileNum, ComboBox19.SelectedIndex)   '階段部鉄筋量（本数）1 X+
            PrintLine(FileNum, ComboBox20.SelectedIndex)   '階段部鉄筋量（本数）1 X-
            PrintLine(FileNum, ComboBox22.SelectedIndex)   '階段部鉄筋幅の最小寸法 X+
            PrintLine(FileNum, ComboBox23.SelectedIndex)   '階段部鉄筋幅の最小寸法 X-
            PrintLine(FileNum, ComboBox24.SelectedIndex)   '鉄筋量  (1)
            PrintLine(FileNum, ComboBox36.SelectedIndex)   '鉄筋量  (2)
            PrintLine(FileNum, ComboBox37.SelectedIndex)   '鉄筋量  (3)
            PrintLine(FileNum, ComboBox38.SelectedIndex)   'スパン割りの数値を四捨五入して伏図に記載する。
            PrintLine(FileNum, RadioButton14.Checked) '符号のみを記載する
            PrintLine(FileNum, RadioButton15.Checked) '符号＋寸法を記載する
            PrintLine(FileNum, TextBox7.Text)       '四捨五入で「０」と表示する下限
            PrintLine(FileNum, RadioButton16.Checked)  '開口内の（階段）表示 しない
            PrintLine(FileNum, RadioButton17.Checked)   '開口内の（階段）表示 する

        Catch ex As FileNotFoundException
            '保存しない
            FileClose(FileNum)
            Exit Sub
        Catch ex As Exception
            ' A missing folder raises DirectoryNotFoundException, which is not a
            ' FileNotFoundException and so lands here. It is shown with the form caption, and the
            ' lines already written stay in the file that Finally closes.
            MessageBox.Show(ex.Message, Me.Text)
        Finally
            FileClose(FileNum)
        End Try
    End Sub

#End Region

#Region "データを書き込む関数群"

    '**********
    '* lyコマンド
    '* lyxx(xx:16進数レイヤ番号)
    '* lys
    '* 以後、線を描画する場合はlyせず"l"で実行！
    '* 印刷部品追加時も普通のCADと同じ状態で！
    '*
    '**********
    Private Sub WriteLay(ByVal intLayNo As Integer)
        ' -1 means no layer; returning before the cache is touched keeps the current layer in
        ' force.
        If intLayNo = -1 Then Exit Sub
        If udtLayNo <> intLayNo Then
            ' For example, 26 becomes "ly1a". Because of the cache, repeated calls for the same
            ' layer add nothing, so any ly written outside this method must also update udtLayNo
            ' or a later change may be skipped.
            strWbuff.Append("ly" & StrConv(Hex(intLayNo), VbStrConv.Lowercase) & vbCrLf)
            udtLayNo = intLayNo
        End If
    End Sub

    '**********
    '* lgコマンド
    '* lgyy(yy:16進数レイヤグルーピング番号)
    '* lgs
    '* 指定レイヤグルーピングに属する図面要素のすべてを描画する
    '* 金物等指定レイヤ番号内の一つの図形を描く場合は次の文を使用。
    '* lay16 layr 1600 1680 ci 1640 1640 80
    '* layr:frz,on,off,unfrz,lock,unlock,alloff
    '; layr1234は指定グルーピングコードのフリーズ中の実体をすべて描画する。
    '; layrisonは指定グルーピングコードの消去中の実体をすべて保存する。
    '; layroffは指定グルーピングコードの表示中の実体をすべて消去する。また、
    ';         16進レイヤ指定内符号部すべては一括で消去。
    '; layrunfrz1234:指定グルーピングコードのフリーズ中の実体を実体表示する。
    '; layrlock1234:指定グルーピングコードをロックする。
    '; layrunlock1234:指定グルーピングコードのロックを解除する。  
    '; layralloff(lay00～ffまで一括表示を保存する）
    '**********
    Private Sub WriteGLay(ByVal intGlayNo As Integer)
        ' -1 means no group layer; it returns without touching udtGlayNo.
        If intGlayNo = -1 Then Exit Sub
        If udtGlayNo <> intGlayNo Then
            ' Same caching as WriteLay, with udtGlayNo: for example, 255 becomes "lgff".
            strWbuff.Append("lg" & StrConv(Hex(intGlayNo), VbStrConv.Lowercase) & vbCrLf)
            udtGlayNo = intGlayNo
        End If
    End Sub
#End Region

#Region "文字列"

    '******************************
    '*
    '* 壁頭符号作成
    '******************************

    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                               Handles ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox5.SelectedIndexChanged,
                                               ComboBox12.SelectedIndexChanged, ComboBox13.SelectedIndexChanged, ComboBox14.SelectedIndexChanged
        ' One handler serves both three-layer chains: each material combo gates its own thickness
        ' combo and the next layer's material combo.
        Dim strComboName As String = CType(sender, System.Windows.Forms.ComboBox).Name
        Select Case (strComboName)
            Case "ComboBox3"
                ' Index 0 is treated like no selection: only an index above 0 opens the paired
                ' thickness combo and the next layer.
                If ComboBox3.SelectedIndex > 0 Then
                    ComboBox6.Enabled = True
                    ComboBox4.Enabled = True
                Else
                    ComboBox6.SelectedIndex = -1
                    ComboBox6.Enabled = False
                    ComboBox4.Enabled = False
                    ' Setting ComboBox4 to -1 raises this handler again for ComboBox4 when its
                    ' index actually changes, so the clearing runs on down the chain. The direct
                    ' clear of ComboBox5 covers it too when no event fires.
                    ComboBox4.SelectedIndex = -1
                    ComboBox5.Enabled = False
                    ComboBox5.SelectedIndex = -1
                End If
            Case "ComboBox4"
                If ComboBox4.SelectedIndex > 0 Then
                    ComboBox7.Enabled = True
                    ComboBox5.Enabled = True
                Else
                    ComboBox7.SelectedIndex = -1
                    ComboBox7.Enabled = False
                    ComboBox5.Enabled = False
                    ComboBox5.SelectedIndex = -1
                End If
            Case "ComboBox5"
                If ComboBox5.SelectedIndex > 0 Then
                    ComboBox8.Enabled = True
                Else
                    ComboBox8.SelectedIndex = -1
                    ComboBox8.Enabled = False
                End If

            ' The other side's chain follows the same pattern: 12 gates 9 and 13, 13 gates 10 and
            ' 14, and 14 gates 11.
            Case "ComboBox12"
                If ComboBox12.SelectedIndex > 0 Then
                    ComboBox9.Enabled = True
                    ComboBox13.Enabled = True
                Else
                    ComboBox9.SelectedIndex = -1
                    ComboBox9.Enabled = False
                    ComboBox13.Enabled = False
                    ComboBox13.SelectedIndex = -1
                    ComboBox14.Enabled = False
                    ComboBox14.SelectedIndex = -1
                End If
            Case "ComboBox13"
                If ComboBox13.SelectedIndex > 0 Then
                    ComboBox10.Enabled = True
                    ComboBox14.Enabled = True
                Else
                    ComboBox10.SelectedIndex = -1
                    ComboBox10.Enabled = False
                    ComboBox14.Enabled = False
                    ComboBox14.SelectedIndex = -1
                End If

            Case "ComboBox14"
                If ComboBox14.SelectedIndex > 0 Then
                    ComboBox11.Enabled = True
                Else
                    ComboBox11.SelectedIndex = -1
                    ComboBox11.Enabled = False
                End If

        End Select
        ' Both labels are rebuilt after any change, whichever side moved.
        Make_Wall_Text(TextBox3)
        Make_Wall_Text(TextBox4)

    End Sub

    ''' <summary>
    ''' Builds one side's label: the first layer's material and thickness, then each later layer
    ''' whose material index is above 0 after a "+". When a layer's material index equals the
    ''' previous layer's, only its thickness is added. For example, texts "A","12" followed by a
    ''' same-index "A","9" give "A12+9", while a different "B","9" gives "A12+B9". Text boxes other
    ''' than TextBox3 and TextBox4 are left untouched.
    ''' </summary>
    Private Sub Make_Wall_Text(ByVal Textbox As TextBox)
        Dim strTemp As String = ""
        Select Case Textbox.Name
            Case "TextBox3"
                ' With CheckBox4 checked, ComboBox2's text and a space go in front of the label.
                If CheckBox4.CheckState = CheckState.Checked Then
                    strTemp = ComboBox2.Text & " " & ComboBox12.Text & ComboBox9.Text
                Else
                    strTemp = ComboBox12.Text & ComboBox9.Text
                End If
                If ComboBox13.SelectedIndex > 0 Then
                    If ComboBox12.SelectedIndex = ComboBox13.SelectedIndex Then
                        strTemp = strTemp & "+" & ComboBox10.Text
                    Else
                        strTemp = strTemp & "+" & ComboBox13.Text & ComboBox10.Text
                    End If
                End If
                If ComboBox14.SelectedIndex > 0 Then
                    ' The third layer is compared with the second, not the first, so materials A,
                    ' B, A give "A12+B9+A9" rather than dropping the last A.
                    If ComboBox13.SelectedIndex = ComboBox14.SelectedIndex Then
                        strTemp = strTemp & "+" & ComboBox11.Text
                    Else
                        strTemp = strTemp & "+" & ComboBox14.Text & ComboBox11.Text
                    End If
                End If
                Textbox.Text = strTemp
            ' The other side is built the same way, from CheckBox5 and ComboBox3 to ComboBox8.
            Case "TextBox4"
                If CheckBox5.CheckState = CheckState.Checked Then
                    strTemp = ComboBox2.Text & " " & ComboBox3.Text & ComboBox6.Text
                Else
                    strTemp = ComboBox3.Text & ComboBox6.Text
                End If
                If ComboBox4.SelectedIndex > 0 Then
                    If ComboBox3.SelectedIndex = ComboBox4.SelectedIndex Then
                        strTemp = strTemp & "+" & ComboBox7.Text
                    Else
                        strTemp = strTemp & "+" & ComboBox4.Text & ComboBox7.Text
                    End If
                End If
                If ComboBox5.SelectedIndex > 0 Then
                    If ComboBox4.SelectedIndex = ComboBox5.SelectedIndex Then
                        strTemp = strTemp & "+" & ComboBox8.Text
                    Else
                        strTemp = strTemp & "+" & ComboBox5.Text & ComboBox8.Text
                    End If
                End If
                Textbox.Text = strTemp
        End Select
    End Sub

    ''' <summary>
    ''' Thickness changes do not affect which combos are enabled, only the label text.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                               Handles ComboBox9.SelectedIndexChanged, ComboBox10.SelectedIndexChanged, ComboBox11.SelectedIndexChanged,
                                               ComboBox6.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox8.SelectedIndexChanged
        Make_Wall_Text(TextBox3)
        Make_Wall_Text(TextBox4)
    End Sub
#End Region

    ''' <summary>
    ''' Each check box affects only one label, but both labels are rebuilt.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged,
                                         CheckBox5.CheckedChanged
        Make_Wall_Text(TextBox3)
        Make_Wall_Text(TextBox4)
    End Sub

    ''' <summary>
    ''' ComboBox2's text is the label prefix when CheckBox4 or CheckBox5 is on, so the labels are
    ''' rebuilt before the special cases run.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        Make_Wall_Text(TextBox3)
        Make_Wall_Text(TextBox4)
        Dim strMesage As String
        '開口幅指定による特例
        Select Case ComboBox2.SelectedIndex
            ' At index 5, a checked RadioButton3 is moved to RadioButton1 and a checked
            ' RadioButton4 to RadioButton6. The message appears only when such a move happens, and
            ' indices outside 5 to 9 change nothing here.
            Case 5
                strMesage = "開口補強のサイズは□125x125ですが、作図は出来ません。"
                If RadioButton3.Checked Then
                    RadioButton1.Checked = True
                    MsgBox(strMesage, vbInformation, Text)
                End If
                If RadioButton4.Checked Then
                    RadioButton6.Checked = True
                    MsgBox(strMesage, vbInformation, Text)
                End If
            ' Indices 6 to 9 make the same moves but show a different message.
            Case 6, 7, 8, 9
                strMesage = "開口補強は指定できません。"
                If RadioButton3.Checked Then
                    RadioButton1.Checked = True
                    MsgBox(strMesage, vbInformation, Text)
                End If
                If RadioButton4.Checked Then
                    RadioButton6.Checked = True
                    MsgBox(strMesage, vbInformation, Text)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' 中外入替: swaps the boards of the two sides, pair by pair from the studs outward, so that the
    ''' labels trade their texts. Each material is set before its thickness and the layer behind it,
    ''' since ComboBox_SelectedIndexChanged clears the combos behind a material of 0.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Ue and Shita list the two sides in matching order, so index i on one side pairs with
        ' index i on the other.
        Dim Ue() As ComboBox = {ComboBox12, ComboBox9, ComboBox13, ComboBox10, ComboBox14, ComboBox11}
        Dim Shita() As ComboBox = {ComboBox3, ComboBox6, ComboBox4, ComboBox7, ComboBox5, ComboBox8}
        Dim intUe(5) As Integer
        Dim intShita(5) As Integer

        ' All twelve indices are read before any is written. Setting a material to 0 or -1 fires
        ' ComboBox_SelectedIndexChanged, which clears that side's later combos, so values read
        ' after that would already be lost.
        For i As Integer = 0 To 5
            intUe(i) = Ue(i).SelectedIndex
            intShita(i) = Shita(i).SelectedIndex
        Next
        For i As Integer = 0 To 5
            Ue(i).SelectedIndex = intShita(i)
            Shita(i).SelectedIndex = intUe(i)
        Next
    End Sub

    ''' <summary>
    ''' Gives the ランナー, グラスウール, 下地材, 仕上材 and 仕上表記 rows the LGS row's group layer.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' If ComboBox26 is -1, all five combos are cleared as well.
        ComboBox22.SelectedIndex = ComboBox26.SelectedIndex
        ComboBox17.SelectedIndex = ComboBox26.SelectedIndex
        ComboBox37.SelectedIndex = ComboBox26.SelectedIndex
        ComboBox32.SelectedIndex = ComboBox26.SelectedIndex
        ComboBox33.SelectedIndex = ComboBox26.SelectedIndex
    End Sub

    ''' <summary>
    ''' The start points A to E on the picture: checking one selects it in ComboBox1, the reverse of
    ''' ComboBox1_SelectedIndexChanged.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged,
                                            RadioButton10.CheckedChanged, RadioButton11.CheckedChanged, RadioButton12.CheckedChanged, RadioButton13.CheckedChanged
        ' Checking one button also raises CheckedChanged on the button that became unchecked; this
        ' line lets only the newly checked one set ComboBox1.
        If CType(sender, System.Windows.Forms.RadioButton).Checked = False Then Exit Sub
        Select Case CType(sender, System.Windows.Forms.RadioButton).Name
            Case "RadioButton9"
                ComboBox1.SelectedIndex = 0
            Case "RadioButton10"
                ComboBox1.SelectedIndex = 1
            Case "RadioButton11"
                ComboBox1.SelectedIndex = 2
            Case "RadioButton12"
                ComboBox1.SelectedIndex = 3
            Case "RadioButton13"
                ComboBox1.SelectedIndex = 4
        End Select
    End Sub

    ''' <summary>
    ''' While ピッチの指定 is chosen, the stud pitch must be a number above 0; otherwise the focus stays.
    ''' </summary>
    Private Sub TextBox7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox7.Validating
        ' While RadioButton15 is not checked, any text passes, including an empty box.
        If RadioButton15.Checked Then
            ' IsNumeric is tested first because Val reads a leading number and ignores the rest.
            ' Without it, "1.2.3", which the key filter lets through, would pass as 1.2. OrElse
            ' skips Val when the text is not numeric, and "0" or "0.0" fail the second test.
            If Not IsNumeric(TextBox7.Text) OrElse Val(TextBox7.Text) <= 0 Then
                MsgBox("スタッドのピッチは、0より大きい数値を入力してください。", MsgBoxStyle.Exclamation, Me.Text)
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts digits, "." and backspace only. Nothing limits the number or position of "."
    ''' characters, so "1..2" can be typed, but a minus sign never can.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                  Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7.KeyPress
        '*****************************************
        '* 数字とバックスペースキー以外は受け入れない *
        '*****************************************
        '定数：KeyAscのASCIIコード
        'A：65～90
        'a：97～122
        '0：48～57
        'Backspace：8"
        Select Case e.KeyChar
                '0～9のみの場合
            Case "0" To "9"
                '小数点許可する場合
            Case "."
                '削除（バックスペース）
            Case ChrW(Keys.Back)
            Case Else
                Beep()
                ' Handled = True keeps the TextBox from inserting the rejected character.
                e.Handled = True
        End Select
    End Sub

    Private Sub LineColor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox21.SelectedIndexChanged,
                                               ComboBox28.SelectedIndexChanged, ComboBox29.SelectedIndexChanged, ComboBox15.SelectedIndexChanged,
                                                ComboBox19.SelectedIndexChanged, ComboBox24.SelectedIndexChanged
        ' The back colour is reset on every change; the fore colour follows the selection only
        ' while blnColorCahngeMode is on.
        CType(sender, System.Windows.Forms.ComboBox).BackColor = BackColorType
        If blnColorCahngeMode Then

            ' ColorType is indexed one above the selection, so index 0 uses ColorType(1) and a
            ' cleared combo (-1) uses ColorType(0).
            CType(sender, System.Windows.Forms.ComboBox).ForeColor = ColorType(CType(sender, System.Windows.Forms.ComboBox).SelectedIndex + 1)

        End If
    End Sub

    ''' <summary>
    ''' Pads the text on the left to six characters and returns three "&amp;H" strings in reverse
    ''' pair order, lowest pair first. For example, "FF8000" gives
    ''' {"&amp;H00","&amp;H80","&amp;HFF"}, and "1A" becomes "00001A", giving
    ''' {"&amp;H1A","&amp;H00","&amp;H00"}. Longer input keeps only its last six characters.
    ''' </summary>
    Private Function ColorName(ByVal strColorName As String) As String()
        '***********************************************
        '* 色指定を上書き用の16進数法にして、配列の形でいれる *
        '***********************************************
        Dim strWorkList() As String
        Dim strWork As String = "000000"

        ReDim strWorkList(2)
        strWork = Strings.Right(strWork & strColorName, 6) '色指定を６けたに成形
        strWorkList(0) = "&H" & Strings.Right(strWork, 2) '下2けた
        strWorkList(1) = "&H" & Mid(strWork, 3, 2) '真中2けた
        strWorkList(2) = "&H" & Strings.Left(strWork, 2)   '上位2けた
        Return strWorkList
    End Function

    ''' <summary>
    ''' Writes a template's lines, then its arcs, into strWbuff. Each point is moved by (dbl_X +
    ''' dblOffSetX, dbl_Y + dblOffSetY) and then passed to MojiRotation with (dbl_X, dbl_Y) and
    ''' dbl_Kakudo. An intLineColor or intLineType of 0 keeps each element's own pen colour or type;
    ''' any other value replaces it.
    ''' </summary>
    Private Sub Element_Data_Set(ByVal Data As jwc_tenp_read, ByVal dbl_X As Double, ByVal dbl_Y As Double, ByVal dbl_Kakudo As Double,
                                 Optional ByVal dblOffSetX As Double = 0, Optional ByVal dblOffSetY As Double = 0,
                                 Optional ByVal intLineType As Integer = 0, Optional ByVal intLineColor As Integer = 0)
        Dim j As Integer
        Dim dblX1 As Double
        Dim dblY1 As Double
        Dim dblX2 As Double
        Dim dblY2 As Double
        Dim Dbl_Kakudo_R As Double
        Dim strPenColor As String = ""
        Dim StrLineType As String = ""
        Dim strTextData As String = ""

        ' The lc and lt written below are not MakeLine's, so its next call writes its own again.
        udtColorNo = 0
        udtLineNo = 0

        ' A type above 2 gets an lt before any element is written. Types 1 and 2 are written only
        ' inside the loops, when an element's own type changes.
        If intLineType > 2 Then
            strWbuff.Append("lt" & CStr(intLineType) & vbCrLf)
        End If


        ' Both element arrays are read from index 1, so slot 0 is never written out.
        With Data
            '-------------------
            '線の処理
            '-------------------
            For j = 1 To UBound(.JwcTempData.SudtSen)
                ' The offset is added before MojiRotation gets the point, so MojiRotation handles
                ' it together with the template's own coordinates.
                dblX1 = .JwcTempData.SudtSen(j).dblX1 + dbl_X + dblOffSetX
                dblY1 = .JwcTempData.SudtSen(j).dblY1 + dbl_Y + dblOffSetY
                dblX2 = .JwcTempData.SudtSen(j).dblX2 + dbl_X + dblOffSetX
                dblY2 = .JwcTempData.SudtSen(j).dblY2 + dbl_Y + dblOffSetY


                ' 回転する図面要素を回して
                Call MojiRotation(dbl_X, dbl_Y, dblX1, dblY1, dbl_Kakudo)
                Call MojiRotation(dbl_X, dbl_Y, dblX2, dblY2, dbl_Kakudo)


                '線色（属性）の設定
                If strPenColor <> CStr(.JwcTempData.SudtSen(j).shtPenColor) Then
                    strPenColor = CStr(.JwcTempData.SudtSen(j).shtPenColor)
                    If intLineColor = 0 Then
                        strWbuff.Append("lc" & strPenColor & vbCrLf)
                    Else
                        strWbuff.Append("lc" & CStr(intLineColor) & vbCrLf)
                    End If
                End If
                '線種（属性）の設定
                If StrLineType <> CStr(.JwcTempData.SudtSen(j).shtType) Then
                    StrLineType = CStr(.JwcTempData.SudtSen(j).shtType)
                    If intLineType = 0 Then
                        strWbuff.Append("lt" & StrLineType & vbCrLf)
                    Else
                        strWbuff.Append("lt" & CStr(intLineType) & vbCrLf)
                    End If
                End If

                ' A line segment is written as a bare "x1 y1 x2 y2" with no command word, using
                ' the colour and type set above.
                strWbuff.Append(CStr(dblX1) & " " & CStr(dblY1) & " " & CStr(dblX2) & " " & CStr(dblY2) & vbCrLf)


            Next
            '-------------
            '円の処理
            '--------------
            If UBound(.JwcTempData.SudtEnko) <> 0 Then
                For j = 1 To UBound(.JwcTempData.SudtEnko)

                    dblX1 = .JwcTempData.SudtEnko(j).dblX1 + dbl_X + dblOffSetX
                    dblY1 = .JwcTempData.SudtEnko(j).dblY1 + dbl_Y + dblOffSetY
                    ' The arc's own tilt plus the placement angle: for example, 30 and 90 give
                    ' 120.
                    Dbl_Kakudo_R = .JwcTempData.SudtEnko(j).dblKatamuki + dbl_Kakudo                  'カウント数より角度算出
                    '文字の中心座標指定より計算
                    Call MojiRotation(dbl_X, dbl_Y, dblX1, dblY1, dbl_Kakudo)


                    '線色（属性）の設定
                    If strPenColor <> CStr(.JwcTempData.SudtEnko(j).shtPenColor) Then
                        strPenColor = CStr(.JwcTempData.SudtEnko(j).shtPenColor)
                        If intLineColor = 0 Then
                            strWbuff.Append("lc" & strPenColor & vbCrLf)
                        Else
                            strWbuff.Append("lc" & CStr(intLineColor) & vbCrLf)
                        End If
                    End If
                    '線種（属性）の設定
                    If StrLineType <> CStr(.JwcTempData.SudtEnko(j).shtType) Then
                        StrLineType = CStr(.JwcTempData.SudtEnko(j).shtType)
                        If intLineType = 0 Then
                            strWbuff.Append("lt" & StrLineType & vbCrLf)
                        Else
                            strWbuff.Append("lt" & CStr(intLineType) & vbCrLf)
                        End If
                    End If

                    '  円の描画 
                    strWbuff.Append("ci " & CStr(dblX1) & " " & CStr(dblY1) & " " & CStr(.JwcTempData.SudtEnko(j).dblHankei))

                    ' A flag of 1 writes a full circle "ci x y r"; any other value appends the
                    ' start angle, end angle, dblHenpei and the combined tilt.
                    If .JwcTempData.SudtEnko(j).bytZenenFlag = 1 Then
                        strWbuff.Append(vbCrLf)
                    Else
                        strWbuff.Append(" " & CStr(.JwcTempData.SudtEnko(j).dblS_kaku) & " " & CStr(.JwcTempData.SudtEnko(j).dblE_kaku) & " " & CStr(.JwcTempData.SudtEnko(j).dblHenpei) & " " & CStr(Dbl_Kakudo_R) & vbCrLf) '角度があるので扇形を追加
                    End If


                Next

            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes a point list as joined segments. dblPoints holds x,y pairs and each point is joined
    ''' to the next, so {0,0,100,0,100,50} writes "0 0 100 0" and then "100 0 100 50". Colour and
    ''' type go out first; the points then pass to HantenModel for intMode 1 ("X") or 2 ("Y"), and
    ''' to MojiRotation when dblKakudo is not 0.
    ''' </summary>
    Private Sub MakeLine(ByVal dblKitenX As Double, ByVal dblKitenY As Double, ByVal dblPoints() As Double, ByVal intColorNo As Integer,
                         ByVal intLineNo As Integer, ByVal dblKakudo As Double, ByVal intMode As Integer)

        Dim dblKitenKeisu(1) As Double
        Dim dblPos(1) As Double
        Dim dblTempKiten(1) As Double
        Dim j As Int64

        dblKitenKeisu(0) = dblKitenX
        dblKitenKeisu(1) = dblKitenY
        dblTempKiten(0) = dblKitenX
        dblTempKiten(1) = dblKitenY
        '***************************
        '* 鏡像作成用属性の出力 *
        '***************************
        If intColorNo >= 1 Then
            If intColorNo <> udtColorNo Then
                strWbuff.Append("lc" & CStr(intColorNo) & vbCrLf)
                udtColorNo = intColorNo
            End If
        End If
        ' Line type follows the same rule with udtLineNo: values below 1 write nothing and repeats
        ' are skipped.
        If intLineNo >= 1 Then
            If intLineNo <> udtLineNo Then
                strWbuff.Append("lt" & CStr(intLineNo) & vbCrLf)
                udtLineNo = intLineNo
            End If
        End If


        '*************************** 
        '*　鏡像の処理　*
        '*************************** 
        Select Case intMode

            Case 1
                'Ｘ通り
                For j = 0 To dblPoints.Count - 2 Step 2
                    Call HantenModel(dblKitenX, dblKitenY, dblPoints(j), dblPoints(j + 1), "X")
                Next
            Case 2
                'Ｙ通り
                For j = 0 To dblPoints.Count - 2 Step 2
                    Call HantenModel(dblKitenX, dblKitenY, dblPoints(j), dblPoints(j + 1), "Y")
                Next
            Case -1
                '鏡像なし・任意点鏡像
            Case 0
                '鏡像なし・任意点鏡像

        End Select

        '*************************** 
        '*　回転の処理　*
        '*************************** 

        Select Case dblKakudo
            ' Only an exact 0 skips rotation; any other value, however small, sends every point
            ' through MojiRotation.
            Case 0
            Case Else

                For j = 0 To dblPoints.Count - 2 Step 2
                    Call MojiRotation(dblKitenX, dblKitenY, dblPoints(j), dblPoints(j + 1), dblKakudo)
                Next
        End Select

        'Lineデータ設定
        For j = 0 To dblPoints.Count - 4 Step 2
            strWbuff.Append(CStr(dblPoints(j)) & " " & CStr(dblPoints(j + 1)) & " " & CStr(dblPoints(j + 2)) & " " & CStr(dblPoints(j + 3)) & vbCrLf)
        Next

    End Sub



End Class

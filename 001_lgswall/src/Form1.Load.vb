' Sets up the LGS wall input form. It reads jwc_temp.txt through CL and closes the form if that
' read fails. If JwwColor reports success, it loads nine drawing colours and a background colour,
' then reads a grey code from the header. It finishes by restoring the saved control values from
' lgs_wall.dat. The order matters: the temp file must load before the header is used, and
' Load_Setting runs last, so saved values override the defaults set earlier in Form1_Load. Both
' files are opened relative to strFoldName, which Form1_Load fills before either read.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'ユーザークラス
    Private CL As New jwc_tenp_read
    ''' <summary>
    ''' Its JwwColorType fields strColor00 to strColor09 are read only after GetColor returns True.
    ''' </summary>
    Private JwwColor As New GetJwwRegistColor

    ''' <summary>
    ''' Indices 0 to 9 exist, but Form1_Load fills only 1 to 9. Index 0 keeps the default Color
    ''' value, and the background colour goes into BackColorType instead.
    ''' </summary>
    Private ColorType(9) As Color
    Private BackColorType As Color
    ''' <summary>
    ''' True only when JwwColor.GetColor succeeded and ColorType and BackColorType were filled. When
    ''' it is False, those colours are left unset.
    ''' </summary>
    Private blnColorCahngeMode As Boolean

    Private blnCheckState As Boolean                'チェックフラグ

    Private strFileName As String                       'ファイル名
    Private strFoldName As String
    Private strProFoldName As String
    Private strOutPutFoldName As String                 '出力するフォルダをセットする
    Private strSubFoldName As String                    'スタッドの部品データのフォルダ

    Private bytErr_no As Byte                           'エラー番号
    ''' <summary>
    ''' Messages are picked by error number. Entries 0 to 6 are empty strings. Entries 7 to 9 hold
    ''' the half-width-digit, full-width-code and missing-entry messages.
    ''' </summary>
    Private strErr_mes() As String = {"", "", "", "", "", "", "", "半角数字を入力してください。", "入力コード内の全角は認めません。", "未入力の項目があります。"}
    Private intGlayScale As Integer                     '書込みレイヤグループの縮尺
    Private strWbuff As New System.Text.StringBuilder   'temp.txtに書き込む内容
    Private dblHanareL As Double                        '基点とLGSの離れ（左）
    Private dblHanareR As Double                        '基点とLGSの離れ（右）

    '最後に書き込んだ属性（グループとレイヤは、最初の指定が必ず書かれるよう-1から）
    Private udtGlayNo As Integer = -1
    Private udtLayNo As Integer = -1
    Private udtColorNo As Integer
    Private udtLineNo As Integer

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox29 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox32 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox33 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox34 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox35 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim intBackGrayCode As Integer
        Dim strRGB() As String

        '透視図のチェックを対象
        blnCheckState = True
        ' The second assignment wins. blnCheckState is always False here, so the debug branch
        ' below is skipped.
        blnCheckState = False

        'デバッグモード
        If blnCheckState = True Then
            strFoldName = "D:\jww\test\lgs_wall\"
            strProFoldName = "D:\Lorrevik\Desktop\"
            strOutPutFoldName = "D:\Lorrevik\Desktop\" '出力するフォルダをセットする
        Else
            ' With an empty prefix, jwc_temp.txt and lgs_wall.dat are opened by bare name, so they
            ' resolve against the process's current directory. strProFoldName is not assigned on
            ' this path.
            strFoldName = ""
            strOutPutFoldName = "" '出力するフォルダをセットする
        End If
        strFileName = "jwc_temp.txt"

        ' The second argument is passed as 0. If the read fails, the user gets a critical message
        ' and the form is closed. Exit Sub is still required because Close does not end this
        ' handler, and the code below reads header data that was never loaded.
        If CL.Jwc_Temp_Get(strFoldName & strFileName, 0) = False Then
            MsgBox("正常に【 jwc_temp.txt 】が読込出来ません。" & vbNewLine & vbNewLine & "このまま続けることができません。", MsgBoxStyle.Critical, Me.Text)
            Me.Close()
            Exit Sub
        End If

        ' The default is set before Load_Setting, so it stays when the settings file is missing,
        ' has a wrong header or stops early.
        ComboBox2.SelectedIndex = 1             '北

        If JwwColor.GetColor = True Then
            blnColorCahngeMode = True

            ' Elements 0, 1 and 2 of the array returned by ColorName are taken as red, green and
            ' blue. Each must convert with CInt to a value from 0 to 255, or Color.FromArgb throws
            ' an ArgumentException.
            strRGB = ColorName(JwwColor.JwwColorType.strColor01)
            ColorType(1) = Color.FromArgb(CInt(strRGB(0)), CInt(strRGB(1)), CInt(strRGB(2)))
            strRGB = ColorName(JwwColor.JwwColorType.strColor02)
            ColorType(2) = Color.FromArgb(CInt(strRGB(0)), CInt(strRGB(1)), CInt(strRGB(2)))
            strRGB = ColorName(JwwColor.JwwColorType.strColor03)
            ColorType(3) = Color.FromArgb(CInt(strRGB(0)), CInt(strRGB(1)), CInt(strRGB(2)))
            strRGB = ColorName(JwwColor.JwwColorType.strColor04)
            ColorType(4) = Color.FromArgb(CInt(strRGB(0)), CInt(strRGB(1)), CInt(strRGB(2)))
            strRGB = ColorName(JwwColor.JwwColorType.strColor05)
            ColorType(5) = Color.FromArgb(CInt(strRGB(0)), CInt(strRGB(1)), CInt(strRGB(2)))
            strRGB = ColorName(JwwColor.JwwColorType.strColor06)
            ColorType(6) = Color.FromArgb(CInt(strRGB(0)), CInt(strRGB(1)), CInt(strRGB(2)))
            strRGB = ColorName(JwwColor.JwwColorType.strColor07)
            ColorType(7) = Color.FromArgb(CInt(strRGB(0)), CInt(strRGB(1)), CInt(strRGB(2)))
            strRGB = ColorName(JwwColor.JwwColorType.strColor08)
            ColorType(8) = Color.FromArgb(CInt(strRGB(0)), CInt(strRGB(1)), CInt(strRGB(2)))
            strRGB = ColorName(JwwColor.JwwColorType.strColor09)
            ColorType(9) = Color.FromArgb(CInt(strRGB(0)), CInt(strRGB(1)), CInt(strRGB(2)))
            strRGB = ColorName(JwwColor.JwwColorType.strColor00)
            BackColorType = Color.FromArgb(CInt(strRGB(0)), CInt(strRGB(1)), CInt(strRGB(2)))
        Else
            blnColorCahngeMode = False
        End If

        ' strDefGlay is a hexadecimal digit string. The "&H" prefix makes CDbl parse it as hex, so
        ' "A" gives 10, plus 1 gives index 11 into strHs, and that element is then converted with
        ' CInt.
        intBackGrayCode = CInt(CL.JwcTempData.SudtHeader.strHs(CInt(CDbl("&H" & CL.JwcTempData.SudtHeader.strDefGlay) + 1)))

        ' Runs last so that saved settings replace every default assigned above.
        Call Load_Setting()

    End Sub

    ''' <summary>
    ''' Restores control states from lgs_wall.dat, one value per line. The first line must contain
    ''' "lgs_wall" as a case-sensitive match, or nothing is loaded. The line order is the file
    ''' format itself: inserting a control in the middle would shift every later value onto the
    ''' wrong control. A missing file, folder or drive, or a short file, silently leaves the
    ''' remaining controls at their defaults.
    ''' </summary>
    Private Sub Load_Setting()
        Dim myStr As String
        Dim mynp As Short

        Try

            '設定ファイルを読み込む
            mynp = CShort(FreeFile())
            FileOpen(mynp, strFoldName & "lgs_wall.dat", OpenMode.Input, OpenAccess.Read)

            '区切りを読み飛ばしてロード
            myStr = LineInput(mynp)
            ' InStr returns 0 when the marker is absent. Exit Sub inside the Try still runs the
            ' Finally block, which closes the file.
            If InStr(myStr, "lgs_wall", CompareMethod.Binary) = 0 Then
                Exit Sub
            End If

            ' Val reads the leading numeric part and returns 0 for non-numeric text, so a garbled
            ' line selects index 0. An index beyond the combo's item count throws
            ' ArgumentOutOfRangeException, which goes to the general handler, and the remaining
            ' lines are not read.
            myStr = LineInput(mynp) : ComboBox1.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox2.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox3.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox4.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox5.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox6.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox7.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox8.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox9.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox10.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox11.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox12.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox13.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox14.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox21.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox25.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox26.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox27.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox28.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox29.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox30.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox31.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox32.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox33.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox34.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox35.SelectedIndex = CInt(Val(myStr))
            ' Text values are copied exactly as stored, with no validation.
            myStr = LineInput(mynp) : TextBox1.Text = myStr
            myStr = LineInput(mynp) : TextBox2.Text = myStr
            ' CBool accepts "True", "False" or numeric text. Any other text throws
            ' InvalidCastException, which the general handler reports. If these radio buttons
            ' share a container with AutoCheck on, setting one True clears its siblings, so the
            ' last True in a group wins.
            myStr = LineInput(mynp) : RadioButton1.Checked = CBool(myStr)
            myStr = LineInput(mynp) : RadioButton2.Checked = CBool(myStr)
            myStr = LineInput(mynp) : RadioButton3.Checked = CBool(myStr)
            myStr = LineInput(mynp) : RadioButton4.Checked = CBool(myStr)
            myStr = LineInput(mynp) : RadioButton5.Checked = CBool(myStr)
            myStr = LineInput(mynp) : RadioButton6.Checked = CBool(myStr)
            myStr = LineInput(mynp) : RadioButton7.Checked = CBool(myStr)
            myStr = LineInput(mynp) : RadioButton8.Checked = CBool(myStr)
            myStr = LineInput(mynp) : CheckBox1.Checked = CBool(myStr)
            myStr = LineInput(mynp) : CheckBox2.Checked = CBool(myStr)
            myStr = LineInput(mynp) : CheckBox4.Checked = CBool(myStr)
            myStr = LineInput(mynp) : CheckBox5.Checked = CBool(myStr)
            ' Like the other text lines, the wall thickness is taken verbatim. Checking it is left
            ' to later input handling.
            myStr = LineInput(mynp) : TextBox5.Text = myStr                 '壁厚
            myStr = LineInput(mynp) : TextBox6.Text = myStr
            myStr = LineInput(mynp) : CheckBox3.Checked = CBool(myStr)
            myStr = LineInput(mynp) : ComboBox15.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox16.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox17.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox18.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : CheckBox6.Checked = CBool(myStr)
            myStr = LineInput(mynp) : ComboBox19.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox20.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox22.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox23.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox24.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox36.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox37.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : ComboBox38.SelectedIndex = CInt(Val(myStr))
            myStr = LineInput(mynp) : RadioButton14.Checked = CBool(myStr)
            myStr = LineInput(mynp) : RadioButton15.Checked = CBool(myStr)
            myStr = LineInput(mynp) : TextBox7.Text = myStr
            myStr = LineInput(mynp) : RadioButton16.Checked = CBool(myStr)
            myStr = LineInput(mynp) : RadioButton17.Checked = CBool(myStr)
            FileClose(mynp)

        Catch ex As FileNotFoundException

            FileClose(mynp)

            '設定が満たされない場合（初期値）
            Exit Sub

        Catch ex As System.IO.EndOfStreamException
            FileClose(mynp)     '終了時には必ずクローズ
            Exit Sub

        Catch ex As System.IO.DirectoryNotFoundException

            FileClose(mynp)

            Exit Sub

        Catch ex As System.IO.DriveNotFoundException

            FileClose(mynp)

            Exit Sub

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text)
        Finally
            ' Finally runs on every exit from the Try, including each Exit Sub. This covers the
            ' general Exception path, which has no close of its own.
            FileClose(mynp)
        End Try

    End Sub

End Class

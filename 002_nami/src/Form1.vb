' Draws a wave-shaped profile of alternating arcs and tangent lines between two points and writes
' it as text commands to temp.txt. Form1_Load calls CL.Jwc_Temp_Get, and SetState copies the two
' points from its header. Depending on the first command-line argument, the form then either shows
' the dialog with values from nami_.dat and waits for Button1, or reads lgs_wall.dat and runs
' works at once. works lays out one period of the profile in a local frame, with the start at the
' origin and the line along +X. It rotates and moves that period onto the line and repeats it by a
' fixed step vector. All values pass through form-level fields, so SetState must run before works,
' and works sets the dblPai that the rotation helpers read.
Imports Microsoft.VisualBasic.FileIO
Imports System
Imports System.Text

''' <summary>
''' The handlers and works exchange every value through the fields below, not parameters.
''' dbl_Line_kaku, wbuff1 and wbuff_1 are only written or appended to inside works and are never
''' reset there, so they keep their contents from one call to the next.
''' </summary>
Public Class Form1

    '変数の定義をします。
    Dim Fld As String
    'Takasa=高さ、Hankei=半径、Haba=巾

    Dim dblTakasa As Double
    Dim dblHankei As Double
    Dim dblHaba As Double
    Dim strmessage As String
    ''' <summary>
    ''' The start and direction points of the drawn profile. In Normal mode they equal hp1 and hp2;
    ''' in Wall mode both are moved sideways by the same distance.
    ''' </summary>
    Dim dblKitenX As Double, dblKitenY As Double
    Dim dblHoukouX As Double, dblHoukouY As Double
    Dim dblPai As Double
    '２次元配列
    Dim dblp1(4, 6), dblp2(4, 2), dblkp1(4, 6) As Double 'p1＝主要部分座標 p2＝主要部分角度
    Dim buff As String
    Dim Data1, Data2
    Dim intCut As Integer


    ''' <summary>
    ''' Offset from hp1 to hp2, taken before any Wall shift. Its signs choose the quadrant for
    ''' dbl_kaku and the signs of the step vector.
    ''' </summary>
    Dim dbl_X, dbl_Y As Double
    Dim intHx As Integer
    Dim dblKyori As Double
    ''' <summary>
    ''' 1 when the pitch is stretched so the count fits the line length exactly (uniform mode), 0
    ''' otherwise.
    ''' </summary>
    Dim dbl_kintou As Double
    ''' <summary>
    ''' Number of pitches along the line; each pass of the drawing loop covers two of them.
    ''' </summary>
    Dim intkaisu As Integer
    ''' <summary>
    ''' Half the distance between the two circle centres of one period; the tangent construction
    ''' needs it to exceed the radius.
    ''' </summary>
    Dim dbl_C As Double
    Dim dbl_xox, dbl_yoy As Double
    Dim dbl_b As Double
    Dim dbl_Ckaku As Double
    Dim dbl_Bkaku As Double
    Dim dbl_Kaku1 As Double
    ''' <summary>
    ''' Step vector of length dblHaba along the line direction; the drawing loop shifts every point
    ''' by twice this vector per pass.
    ''' </summary>
    Dim dbl_Fukusya_X, dbl_Fukusya_Y As Double
    Dim dbl_P12 As Double
    Dim dbl_P13 As Double
    Dim dbl_P22 As Double
    ''' <summary>
    ''' Parity of intkaisu: 1 for an odd count, which changes how the last pass and the closing arc
    ''' are drawn.
    ''' </summary>
    Dim bln_Hantei1 As Byte
    Dim dbl_Ox, dbl_Oy As Double
    Dim dbl_kaku As Double
    ''' <summary>
    ''' Line angle in degrees, 0 to 360, added to every local arc angle once the profile is rotated
    ''' onto the line.
    ''' </summary>
    Dim dbl_enkaku As Double
    Dim dbl_kakudo_1 As Double
    Dim dbl_Cpx, dbl_Cpy As Double
    ''' <summary>
    ''' wbuff collects the output lines of one step before each PrintLine and is emptied after most
    ''' writes; wbuff1 holds the lead-in arc used when the pitch is below twice the radius.
    ''' </summary>
    Dim wbuff1 As New System.Text.StringBuilder
    Dim wbuff As New System.Text.StringBuilder


    ''外壁ナミの場合の回転後の座標値をまとめたもの（プレ印刷用）
    Dim dbl_Zx(3) As Double   '添字は0オリジン
    Dim dbl_Zy(3) As Double   '添字は0オリジン
    Dim wbuff_1 As New System.Text.StringBuilder
    ''' <summary>
    ''' 999 means the line angle has not been worked out yet; works fills it in only while it still
    ''' holds this value.
    ''' </summary>
    Dim dbl_Line_kaku As Double = 999

    '****追加****
    Private strErrorMessage(5) As String
    Private intErrorNo As Integer

    ''' <summary>
    ''' "Normal" for the interactive dialog, "Wall" when started with /lgswall; works branches on it
    ''' for input, starting point, uniform mode, hatching and whether the output file is replaced or
    ''' appended to.
    ''' </summary>
    Dim strMode As String
    Dim intLgsType As Integer
    ''' <summary>
    ''' Upper and lower offsets read from lgs_wall.dat; start modes 0 and 4 use them to move the
    ''' start line.
    ''' </summary>
    Dim dblOffSetU As Double
    Dim dblOffSetD As Double
    Dim blnCheckMode As Boolean


    Dim strLgswallFold As String            'lgs_wall.datのフォルダDir

    Dim intKitenMode As Integer           '起点モード
    Dim dblX1 As Double                   'hp1のX座標
    Dim dblY1 As Double                   'hp1のY座標
    Dim dblX2 As Double                   'hp2のX座標
    Dim dblY2 As Double                   'hp2のY座標

    '文字列変数中は空
    Private strWbuff As New StringBuilder


    Private CL As New jwc_tenp_read

    Private strProFoldName As String
    Private bytErr_no As Byte
    Private blnCheckState As Boolean
    Private strFileName As String
    Private strFoldName As String
    Private strOutPutFoldName As String
    ''' <summary>
    ''' Command-line arguments; element 0 is the program path and element 1 selects the mode.
    ''' </summary>
    Private strCommand() As String


    ''' <summary>
    ''' TextBox3 is locked while uniform mode is on. works still reads it to choose the number of
    ''' pitches, but then replaces the pitch with an even share of the length.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        If CheckBox1.Checked Then
            TextBox3.Enabled = False


        Else
            TextBox3.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Checked loads the 54/10/15 preset and unlocks radius and pitch. Unchecked restores
    ''' 100/20/30, the same values the TextChanged handlers fall back to, and locks both boxes.
    ''' Load_Setting relies on this handler overwriting all three boxes.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        If CheckBox2.Checked Then
            TextBox1.Text = 54
            TextBox2.Text = 10
            TextBox3.Text = 15
            TextBox2.Enabled = True
            TextBox3.Enabled = True

        Else
            TextBox1.Text = 100
            TextBox2.Text = 20
            TextBox3.Text = 30
            TextBox2.Enabled = False
            TextBox3.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Unchecking writes 0 into TextBox4 before hiding it, so Save_setting then stores 0 as the
    ''' line width.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged

        If CheckBox3.Checked Then
            TextBox4.Visible = True

        Else
            TextBox4.Text = 0
            TextBox4.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Tests height, radius, pitch and then radius below pitch, in that order, and stops at the
    ''' first failure. Val reads only a leading number, so "12abc" counts as 12 and text with no
    ''' leading digits counts as 0.
    ''' </summary>
    Private Function InputCheck() As Boolean
        strErrorMessage(0) = "不正な指示です。高さを調整してください。"
        strErrorMessage(1) = "不正な指示です。半径を調整してください。"
        strErrorMessage(2) = "不正な指示です。巾を調整してください。"
        strErrorMessage(3) = "不正な指示です。半径＜巾としてください。"

        If Val(TextBox1.Text) <= 0 Then
            intErrorNo = 0
            Return False
        End If
        If Val(TextBox2.Text) <= 0 Then
            intErrorNo = 1
            Return False
        End If
        If Val(TextBox3.Text) <= 0 Then
            intErrorNo = 2
            Return False
        End If
        ' A radius equal to the pitch is refused here as well, through the same message index 3.
        If Val(TextBox2.Text) >= Val(TextBox3.Text) Then
            intErrorNo = 3
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reads the temporary data first, then picks the mode from the first argument. In Normal mode
    ''' it shows the dialog and waits for Button1. In Wall mode it draws once and closes without
    ''' showing anything.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '*********************************************************
        '*Form1_Loadと分かれてます。呼び順に注意してください*
        '*********************************************************
        blnCheckState = True                    '開発時にTrue　運用時にFalse

        ' This second assignment is the one that counts, so the folder strings become empty and
        ' every file name below resolves against the process's current directory.
        blnCheckState = False
        strFileName = "jwc_temp.txt"


        If blnCheckState = True Then
            strFoldName = "D:\jww\test\nami\"
            strOutPutFoldName = "D:\Lorrevik\Desktop\"
            strLgswallFold = "D:\jww\test\lgs_wall\"                     '20120104
        Else
            strFoldName = ""
            strOutPutFoldName = ""
            strLgswallFold = ""                                         '20120104
        End If

        ' The rest of the start-up runs only when Jwc_Temp_Get returns True; on False the form
        ' closes before any mode is chosen.
        If CL.Jwc_Temp_Get(strFoldName & strFileName, 0) Then
        Else
            MsgBox("正常に【 jwc_temp.txt 】が読込出来ません。" & vbCrLf _
                   & vbCrLf & "このまま続けることができません。", _
                   MsgBoxStyle.Critical, _
                   Me.Text)
            Me.Close()
            Exit Sub
        End If

        strCommand = Environment.GetCommandLineArgs()
        ' Element 0 is the program's own path, so an upper bound of 0 means no mode argument was
        ' passed.
        If UBound(strCommand) = 0 Then
            MessageBox.Show("起動方法が不正です。" & vbCrLf & vbCrLf _
                            & "このまま続けることができません", Me.Text, _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Close()
            Exit Sub
        End If


        ' Only element 1 is looked at; any value other than the two listed closes the form.
        Select Case strCommand(1)
            Case "/nami"                    'nami.exeの場合
                strMode = "Normal"

                ' The form is shown before its settings are loaded; Normal mode then returns and
                ' waits for Button1 to call works.
                Me.Show()
                Call Load_Setting()
                Call SetState()

                Exit Sub


            Case "/lgswall"                 'lgswallからの呼出の時

                strMode = "Wall"

                ' Load_Setting is not called on this path, so the check boxes read inside works
                ' keep the state they had when the form loaded.
                Call SetState()
                Call works()
                Me.Close()
            Case Else

                Me.Close()
        End Select

    End Sub
    ''' <summary>
    ''' Copies hp1 into dblX1/dblY1 and hp2 into dblX2/dblY2 from the header's strHp table. The
    ''' first index picks 1 for X or 2 for Y and the second picks the point number. works reads only
    ''' these four fields for the input points.
    ''' </summary>
    Private Sub SetState()
        With CL
            dblX1 = .JwcTempData.SudtHeader.strHp(1, 1)
            dblY1 = .JwcTempData.SudtHeader.strHp(2, 1)
            dblX2 = .JwcTempData.SudtHeader.strHp(1, 2)
            dblY2 = .JwcTempData.SudtHeader.strHp(2, 2)
        End With
    End Sub
    ''' <summary>
    ''' Reads nami_.dat one line at a time, in the same order Save_setting writes it. A first line
    ''' without "nami" leaves every control as it is. Each check box takes Val of its line as a
    ''' CheckState, where 0, 1 and 2 mean Unchecked, Checked and Indeterminate.
    ''' </summary>
    Private Sub Load_Setting()


        Dim strWStrs As String
        Dim strSizes() As String
        Dim shtFlNo As Short

        Try
            ' FreeFile returns the next file number not in use, which every later LineInput and
            ' FileClose refers to.
            shtFlNo = FreeFile()
            '----初期ファイルオープン
            FileOpen(shtFlNo, strFoldName & "nami_.dat", OpenMode.Input, OpenAccess.Read)

            '***最初の1行目をチェックする***

            strWStrs = LineInput(shtFlNo)

            'バージョン
            If InStr(strWStrs, "nami", CompareMethod.Binary) = 0 Then
                ' Leaving from inside Try still runs the Finally block, so the file is closed on
                ' this early exit too.
                Exit Sub
            End If

            strWStrs = LineInput(shtFlNo) ' 高さ
            TextBox1.Text = strWStrs

            strWStrs = LineInput(shtFlNo) ' 半径
            TextBox2.Text = strWStrs

            strWStrs = LineInput(shtFlNo) ' 巾
            TextBox3.Text = strWStrs

            strWStrs = LineInput(shtFlNo) ' 線幅
            ' The line width is restored even when CheckBox3, read next, is off; CheckBox3's
            ' handler then sets it back to 0 if the box changes to unchecked.
            TextBox4.Text = strWStrs

            strWStrs = LineInput(shtFlNo) ' 線幅の指定
            ' Setting CheckState raises CheckBox3's handler only if the state actually changes.
            CheckBox3.CheckState = Val(strWStrs)

            strWStrs = LineInput(shtFlNo) ' ソリッド図形
            CheckBox4.CheckState = Val(strWStrs)

            strWStrs = LineInput(shtFlNo) '均等変形
            CheckBox1.CheckState = Val(strWStrs)

            strWStrs = LineInput(shtFlNo) ' 畳
            ' Setting CheckBox2 fires its handler when the state differs from the current one.
            ' That handler puts its presets into TextBox1 to TextBox3, so the three values read
            ' above are put back after it.
            strSizes = {TextBox1.Text, TextBox2.Text, TextBox3.Text}
            CheckBox2.CheckState = Val(strWStrs)
            TextBox1.Text = strSizes(0)
            TextBox2.Text = strSizes(1)
            TextBox3.Text = strSizes(2)

            strWStrs = LineInput(shtFlNo) ' ハッチ属性
            CheckBox5.CheckState = Val(strWStrs)

        Catch ex As System.IO.FileNotFoundException
            MessageBox.Show("初期設定ファイル 【 " & strFoldName & "nami_.dat 】 がありません。" & vbCrLf & vbCrLf & _
            "【 " & strFoldName & "nami.exe 】 と同じフォルダに【 nami_.dat 】が必要です。", Me.Text, _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            FileClose(shtFlNo)
            Exit Sub
        Catch ex As System.IO.EndOfStreamException
            FileClose(shtFlNo)
            Exit Sub
        Catch ex As System.IO.DirectoryNotFoundException
            FileClose(shtFlNo)
            Exit Sub
        Catch ex As System.IO.DriveNotFoundException
            FileClose(shtFlNo)
            Exit Sub
        Catch ex As System.Exception
            ' Any other error is only reported; the controls keep whatever was read before it.
            MessageBox.Show(ex.Message, Me.Text)
            Exit Sub

        Finally
            FileClose(shtFlNo)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites nami_.dat from the current controls with the form caption as its first line.
    ''' Load_Setting therefore accepts the file only while Me.Text contains "nami". The line order
    ''' must stay in step with Load_Setting.
    ''' </summary>
    Private Sub Save_setting()


        'nami.datへの書き込み処理
        Dim shtFlNo As Short
        Try
            shtFlNo = FreeFile()
            '------データファイルオープン
            FileOpen(shtFlNo, strFoldName & "nami_.dat", OpenMode.Output, OpenAccess.Write)
            '***最初の1行目だけはバージョンと入れる***


            PrintLine(shtFlNo, Me.Text)      'バージョン
            PrintLine(shtFlNo, TextBox1.Text)      '高さ
            PrintLine(shtFlNo, TextBox2.Text)      '半径
            PrintLine(shtFlNo, TextBox3.Text)      '巾
            PrintLine(shtFlNo, TextBox4.Text)      '線幅の値
            PrintLine(shtFlNo, CheckBox3.CheckState)      '線幅の指定
            PrintLine(shtFlNo, CheckBox4.CheckState)      'ソリッド図形
            PrintLine(shtFlNo, CheckBox1.CheckState)      '均等変形
            PrintLine(shtFlNo, CheckBox2.CheckState)      '畳チェック
            PrintLine(shtFlNo, CheckBox5.CheckState)      'ハッチ属性


        Catch ex As System.IO.FileNotFoundException
            FileClose(shtFlNo)
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, Me.Text)
        Finally
            FileClose(shtFlNo)
        End Try

    End Sub
    ''' <summary>
    ''' Reads lgs_wall.dat, laid out as a version line containing "lgs_wall", the start mode, the
    ''' type, 24 skipped lines, the upper offset and the lower offset. It returns True only after
    ''' all of these are read. A wrong first line or an out-of-range mode returns False silently; an
    ''' out-of-range type returns False after a message.
    ''' </summary>
    Private Function LgsWallDataRead() As Boolean


        Dim strWstr As String
        Dim shtFlNo As Integer

        shtFlNo = FreeFile()
        Try
            '----初期ファイルオープン
            FileOpen(shtFlNo, strLgswallFold & "lgs_wall.dat", OpenMode.Input, OpenAccess.Read)

            '***最初の1行目をチェックする***
            strWstr = LineInput(shtFlNo)

            'バージョン
            If InStr(strWstr, "lgs_wall", CompareMethod.Binary) = 0 Then
                Return False '処理終了
            End If

            '***2行目は【起点モード】を読み込む***
            strWstr = LineInput(shtFlNo)

            ' Only whole values 0 to 4 match, because Val returns a Double; "2.5" or an empty line
            ' that is not 0 falls to Case Else.
            Select Case Val(strWstr)
                Case 0
                    intKitenMode = 0
                Case 1
                    intKitenMode = 1
                Case 2
                    intKitenMode = 2
                Case 3
                    intKitenMode = 3
                Case 4
                    intKitenMode = 4
                Case Else
                    Return False
            End Select

            '***3行目は【タイプ(型番)を読み込む***
            strWstr = LineInput(shtFlNo)

            ' Types 0 to 13 are accepted; works turns each into a fixed height and, for 6 and 7, a
            ' smaller radius and pitch.
            Select Case Val(strWstr)
                Case 0
                    intLgsType = 0
                Case 1
                    intLgsType = 1
                Case 2
                    intLgsType = 2
                Case 3
                    intLgsType = 3
                Case 4
                    intLgsType = 4
                Case 5
                    intLgsType = 5
                Case 6
                    intLgsType = 6
                Case 7
                    intLgsType = 7
                Case 8
                    intLgsType = 8
                Case 9
                    intLgsType = 9
                Case 10
                    intLgsType = 10
                Case 11
                    intLgsType = 11
                Case 12
                    intLgsType = 12
                Case 13
                    intLgsType = 13
                Case Else
                    MessageBox.Show("【lgswal.dat】の内容が異常ですので、終了します。", Me.Text, _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
            End Select

            '余白の24行を読飛ばします。
            For i As Integer = 1 To 24
                strWstr = LineInput(shtFlNo)
            Next

            '***【オフセット（上部）】の数値が入ってます。
            strWstr = LineInput(shtFlNo)
            dblOffSetU = Val(strWstr)

            '***【オフセット（下部）】の数値が入ってます。
            strWstr = LineInput(shtFlNo)
            dblOffSetD = Val(strWstr)

            Me.Close()
            Return True

        Catch ex As System.IO.FileNotFoundException
            MessageBox.Show("初期設定ファイル 【 " & strFoldName & "nami_.dat 】 がありません。" & vbCrLf & vbCrLf & _
            "【 " & strFoldName & "nami.exe 】 と同じフォルダに【 nami_.dat 】が必要です。", Me.Text, _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, Me.Text)

        Finally
            ' Runs on every exit, including the early Return False paths, so the file number is
            ' always released.
            FileClose(shtFlNo)
        End Try
    End Function
    ''' <summary>
    ''' Returns the direction from the first point to the second in degrees, above -180 and up to
    ''' 180, measured from +X towards +Y. The differences are taken in Decimal; identical points
    ''' leave the default 0. Example: (0,0) to (-1,1) gives Atan(-1) = -45, and because X is
    ''' negative and Y is not, 180 is added to give 135.
    ''' </summary>
    Public Function Angle_Calc(ByVal dblKiten_X As Double, ByVal dblKiten_Y As Double, ByVal dblTarget_X As Double, ByVal dblTarget_Y As Double) As Double
        Dim dblPai As Double = 3.141592653589793

        If CDec(dblTarget_X) - CDec(dblKiten_X) = 0 Then
            If CDec(dblTarget_Y) - CDec(dblKiten_Y) > 0 Then
                Angle_Calc = 90
            ElseIf CDec(dblTarget_Y) - CDec(dblKiten_Y) < 0 Then
                Angle_Calc = -90
            End If
        Else
            Angle_Calc = CDec(System.Math.Atan(CDbl((CDec(dblTarget_Y) - CDec(dblKiten_Y)) / (CDec(dblTarget_X) - CDec(dblKiten_X)))) * 180 / CDbl(CDec(dblPai)))

            If CDec(dblTarget_X) - CDec(dblKiten_X) < 0 Then
                '２，３象限
                If CDec(dblTarget_Y) - CDec(dblKiten_Y) < 0 Then
                    '３象限
                    Angle_Calc = -180 + CDec(Angle_Calc)
                ElseIf CDec(dblTarget_Y) - CDec(dblKiten_Y) >= 0 Then
                    '２象限
                    Angle_Calc = 180 + CDec(Angle_Calc)
                End If
            End If
        End If

    End Function


    ''' <summary>
    ''' Computes the profile and writes it to temp.txt. It returns True once the writing block is
    ''' reached, even if the write throws. It returns False for an unknown mode, a failed
    ''' lgs_wall.dat read, coincident points, or a count below one in uniform mode. The radius and
    ''' dbl_C checks only show a message and fall through to the default False.
    ''' </summary>
    Private Function works() As Boolean
        'プログラム作成日：2011/12/29　
        'プログラムの説明：【working】とは、実行する内容を大きく大別した内容となりますので、
        '             一つの機能を果たす【サブルーチン】を組み合わせる物である。
        Dim dblXdegX As Double
        Dim dblXdegY As Double
        Dim dblKitenLine As Double
        Dim dblKitenLine1 As Double

        Dim intI, intJ, intK, intM, intN As Integer
        Dim strZen As String


        Dim dblZx(3) As Double      '添字は0オリジン
        Dim dblZy(3) As Double      '添字は0オリジン
        Dim i As Integer
        Dim shtFlNo As Integer

        strZen = ""
        ' Sets the form-level dblPai that Kaiten_Zahyou_keisan_X and _Y read; they must only run
        ' after this line.
        dblPai = 3.141592653589793

        Select Case strMode
            Case "Normal"
                ' Normal mode takes height, radius and pitch straight from the boxes that
                ' InputCheck has already tested.
                dblTakasa = Val(TextBox1.Text)
                dblHankei = Val(TextBox2.Text)
                dblHaba = Val(TextBox3.Text)

            Case "Wall"

                '***LGSデータからもってくる
                If Not LgsWallDataRead() Then
                    Exit Function
                End If
                '*************************************************
                'ここから暫定処置①
                'Namiダイアログには、Namiデータしか持っていけないからです
                'よって、既存のプログラムに通用する値に手動に代入します
                dblHankei = 10
                dblHaba = 11

                'タイプ(型番)から「高さ」の値を取得します
                Select Case intLgsType
                    Case 0
                        dblTakasa = 52
                    Case 1
                        dblTakasa = 67
                    Case 2
                        dblTakasa = 77
                    Case 3
                        dblTakasa = 92
                    Case 4
                        dblTakasa = 102
                    Case 5
                        dblTakasa = 127
                    Case 6
                        dblTakasa = 22
                        dblHankei = 4
                        dblHaba = 5
                    Case 7
                        dblTakasa = 27
                        dblHankei = 4
                        dblHaba = 5
                    Case 8
                        dblTakasa = 42
                    Case 9
                        dblTakasa = 47
                    Case 10
                        dblTakasa = 52
                    Case 11
                        dblTakasa = 67
                    Case 12
                        dblTakasa = 92
                    Case 13
                        dblTakasa = 102
                End Select
                'Namint_dataにはない情報だけ、ここで補正します。
                dblTakasa = dblTakasa - 2


                '暫定処置終了
                '*************************************************

            Case Else
                Return False

        End Select


        ' Taken from the unshifted points. The Wall shift moves both points equally, so this
        ' direction still matches the drawn line.
        dbl_X = dblX2 - dblX1
        dbl_Y = dblY2 - dblY1
        intHx = 1

        If dbl_X = 0 And dbl_Y = 0 Then
            strmessage = "基準点と方向点が同じです。やり直してください。"
            MessageBox.Show(strmessage, Me.Text, _
                     MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If


        '*******************************************************************
        'lgs_wallの場合は、起点を変更する処理をすること

        If strMode = "Normal" Then
            'lgs_wallでないNamiの場合

            dblKitenX = dblX1
            dblKitenY = dblY1
            dblHoukouX = dblX2
            dblHoukouY = dblY2

        Else

            'lgs_wall->lgsの場合,起点変更を行います。
            dblKitenLine = Angle_Calc(dblX1, dblY1, dblX2, dblY2)

            '------------------------------------------------------------------下記の数値は、lgswallから取得すべきデータ
            '
            Select Case intKitenMode

                ' Each mode sets the sideways distance from the picked line to the profile's start
                ' line. Mode 0 moves it by the upper offset the other way, mode 1 keeps it, modes
                ' 2 and 3 move it by half or all of the height, and mode 4 by the height plus the
                ' lower offset.
                Case 0
                    '上
                    dblKitenLine1 = -dblOffSetU

                Case 1
                    '中
                    dblKitenLine1 = 0

                Case 2
                    '中(上から）
                    dblKitenLine1 = dblTakasa / 2

                Case 3
                    '下(根元）
                    dblKitenLine1 = dblTakasa

                Case 4
                    '下(段下がり）
                    dblKitenLine1 = dblTakasa + dblOffSetD

            End Select

            ' Both points move by dblKitenLine1 along (-sin, cos) of the line angle, the left-hand
            ' normal, so the direction stays the same. Example: a line along +X in mode 3 with
            ' type 0 (height 50) raises both points by 50 in Y. The profile hangs 50 below its
            ' start line, so its bottom then lies on the picked line.
            dblKitenX = dblX1 - System.Math.Sin(dblKitenLine * dblPai / 180) * dblKitenLine1
            dblKitenY = dblY1 + (System.Math.Cos(dblKitenLine * dblPai / 180) * dblKitenLine1)
            '方向点のX,Y座標の決定
            dblHoukouX = dblX2 - System.Math.Sin(dblKitenLine * dblPai / 180) * dblKitenLine1
            dblHoukouY = dblY2 + (System.Math.Cos(dblKitenLine * dblPai / 180) * dblKitenLine1)

        End If

        '
        '*******************************************************************

        If dblHankei > dblTakasa / 2 Then
            ' Reached when twice the radius exceeds the height. This branch and the next only show
            ' a message, so works returns False without writing.
            strmessage = "半径は、高さの1/2までしか指定できません"
            MessageBox.Show(strmessage, Me.Text, _
                                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        ElseIf dblHaba < dblHankei Then
            strmessage = "巾より大きな半径の指定は出来ません"
            MessageBox.Show(strmessage, Me.Text, _
                     MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else
            ' Straight-line length between the possibly shifted start and direction points; the
            ' count of pitches, and in uniform mode the pitch itself, come from it.
            dblKyori = Math.Sqrt((dblHoukouX - dblKitenX) ^ 2 + (dblHoukouY - dblKitenY) ^ 2)

            ' dbl_kintou follows CheckBox1 at every call, so unchecking it after a refused run
            ' takes effect.
            If CheckBox1.Checked Then
                '均等変形が指定されている場合には、分割数＆幅を計算する
                dbl_kintou = 1
            Else
                dbl_kintou = 0
            End If

            ' Wall mode always uses uniform mode, whatever CheckBox1 shows.
            If strMode = "Wall" Then
                'Lgswwallから呼ばれた場合、均等変形をとる（２０１１／１２／２３）
                dbl_kintou = 1

            End If

            If dbl_kintou = 1 Then
                '分割数＆幅を計算する
                intkaisu = Int(((dblKyori - (2 * dblHankei)) / dblHaba) + 0.5)

                ' If the stretched pitch would fall below the radius, one pitch fewer is used.
                ' Example: length 73, radius 20 and pitch 21 leave 33; 33 / 21 rounds to 2, and 33
                ' / 2 = 16.5 is below 20, so the result is 1 pitch of 33.
                If dblHankei > ((dblKyori - (2 * dblHankei)) / intkaisu) Then
                    intkaisu = intkaisu - 1
                    dblHaba = (dblKyori - (2 * dblHankei)) / intkaisu
                Else
                    dblHaba = (dblKyori - (2 * dblHankei)) / intkaisu
                End If
                ' A line too short for one pitch leaves no count to divide by.
                If intkaisu < 1 Then
                    strmessage = "不正な指示です。巾、高さ、半径を調整してください。"
                    MessageBox.Show(strmessage, Me.Text, _
                                         MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If

            Else
                '分割数を計算する
                intkaisu = Int(((dblKyori - (2 * dblHankei)) / dblHaba) + 0.9)

            End If

            ' One period is laid out with the start at the origin, the line along +X and the
            ' profile below it. The first circle's centre is at (R, -R), the second one pitch on
            ' at (R+W, -H+R), and row 0 one pitch before the first. Example: H=100, R=20 and W=30
            ' give centres (20,-20) and (50,-80).
            dblp1(1, 1) = dblHankei   '１つ目の円の中心ｘ（原点補正されたもの）
            dblp1(2, 1) = dblHankei + dblHaba '１つ目の円の円軌道上の点ｘ（原点補正されたもの）

            dblp1(1, 2) = -dblHankei '円の中心ｙ（原点補正されたもの）
            dblp1(2, 2) = -dblTakasa + dblHankei '円軌道上のｙ座標点（原点補正されたもの）
            dblp1(0, 1) = dblp1(2, 1) - (2 * dblHaba) 'ナミ対象では0は使わない（原点補正されたもの）
            dblp1(0, 2) = dblp1(2, 2) 'ナミ対象では0は使わない（原点補正されたもの）

            '１つの円の中心点と円軌道上の点の距離
            dbl_C = Math.Sqrt(((dblp1(1, 1) - dblp1(2, 1)) ^ 2) + ((dblp1(1, 2) - dblp1(2, 2)) ^ 2)) / 2

            ' With the example centres, the distance is √(30² + 60²) ≈ 67.08, so dbl_C ≈ 33.54,
            ' which is above R = 20 and passes. At or below R, no tangent line can cross between
            ' the circles and only a message is shown.
            If dbl_C <= dblHankei Then
                strmessage = "不正な指示です。巾、高さ、半径を調整してください。"
                MessageBox.Show(strmessage, Me.Text, _
                                             MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else


                ' Horizontal and vertical directions are set exactly so the Atan division below
                ' never divides by zero.
                If dblHoukouY - dblKitenY = 0 Then
                    If dblHoukouX - dblKitenX > 0 Then
                        dbl_Line_kaku = 0
                    End If
                    If dblHoukouX - dblKitenX < 0 Then
                        dbl_Line_kaku = 180
                    End If
                End If
                If dblHoukouX - dblKitenX = 0 Then
                    If dblHoukouY - dblKitenY > 0 Then
                        dbl_Line_kaku = 90
                    End If
                    If dblHoukouY - dblKitenY < 0 Then
                        dbl_Line_kaku = -90
                    End If
                End If
                ' Atan runs only while the sentinel 999 is still in place, that is, when neither
                ' axis case has set an angle.
                If dbl_Line_kaku = 999 Then
                    dbl_Line_kaku = (System.Math.Atan((dblHoukouY - dblKitenY) / (dblHoukouX - dblKitenX))) * 180 / dblPai
                    ' Atan gives -90 to 90, so a direction to the left is shifted by 180. For
                    ' example, (-1, -1) gives 45 - 180 = -135 and (-1, 1) gives -45 + 180 = 135.
                    If System.Math.Sign((dblHoukouY - dblKitenY)) = -1 And System.Math.Sign((dblHoukouX - dblKitenX)) = -1 Then
                        dbl_Line_kaku = -180 + dbl_Line_kaku
                    ElseIf System.Math.Sign((dblHoukouX - dblKitenX)) = -1 Then
                        dbl_Line_kaku = 180 + dbl_Line_kaku
                    End If

                End If

                '20100122自己修正始まる***
                If CheckBox1.CheckState = CheckState.Unchecked Then
                    ' Without CheckBox1, the wave ends at count × pitch + 2R from the start, so
                    ' the outline's far end is moved there along the line. Example: count 6,
                    ' pitch 30, R 20 puts it 220 beyond the start. The test reads the box itself,
                    ' so in Wall mode, where it stays unchecked, this also runs.
                    dblHoukouX = dblKitenX + (intkaisu * dblHaba + 2 * dblHankei) * System.Math.Cos(dbl_Line_kaku * dblPai / 180)
                    dblHoukouY = dblKitenY + (intkaisu * dblHaba + 2 * dblHankei) * System.Math.Sin(dbl_Line_kaku * dblPai / 180)

                End If
                '-----------------------------------------------------------

                '【方向線角度】を求める関数名を変えました。理由は変えた関数内で呼び出しているからです
                dblXdegX = Kaiten_Zahyou_keisan_X(dblHoukouX, dblHoukouY, dblKitenX, dblKitenY, -1 * dbl_Line_kaku)
                '【方向線角度】を求める関数名を変えました。理由は変えた関数内で呼び出しているからです
                dblXdegY = Kaiten_Zahyou_keisan_Y(dblHoukouX, dblHoukouY, dblKitenX, dblKitenY, -1 * dbl_Line_kaku)


                ' dblXdegX/Y are the far end rotated back onto the horizontal through the start.
                ' With the two lowered corners, dbl_Zx/dbl_Zy form an axis-aligned rectangle of
                ' the line's length and the profile height, which the solid output later rotates
                ' back by dbl_Line_kaku.
                dbl_Zx(0) = dblKitenX
                dbl_Zy(0) = dblKitenY


                dbl_Zx(1) = dblXdegX
                dbl_Zy(1) = dblXdegY
                dbl_Zx(2) = dbl_Zx(1)
                dbl_Zy(2) = dblKitenY - dblTakasa
                dbl_Zx(3) = dblKitenX
                dbl_Zy(3) = dblKitenY - dblTakasa



                ' Midpoint between the two circle centres; the crossing tangent line passes
                ' through it by symmetry.
                dbl_xox = ((dblp1(2, 1) - dblp1(1, 1)) / 2) + dblp1(1, 1)
                dbl_yoy = ((dblp1(2, 2) - dblp1(1, 2)) / 2) + dblp1(1, 2)


                'Namin図では⊿BCDでは常にC＝90度で角度計算が行える。
                dbl_b = Math.Sqrt((dbl_C ^ 2) - (dblHankei) ^ 2)
                ' dbl_b is the tangent length from the midpoint to circle 1, with R opposite the
                ' right angle. dbl_Ckaku is the slope of the centre line and dbl_Bkaku the angle
                ' at the midpoint between that line and the tangent. Example: C ≈ 33.54 and R = 20
                ' give b ≈ 26.93, Ckaku ≈ 63.43 and Bkaku ≈ 36.60.
                dbl_Ckaku = Math.Abs((Math.Atan((dblp1(1, 2) - dblp1(2, 2)) / (dblp1(1, 1) - dblp1(2, 1))) * 180) / dblPai)
                dbl_Bkaku = (Math.Atan(dblHankei / dbl_b) * 180) / dblPai


                ' When the pitch is exactly twice the radius, the joining lines are vertical.
                ' Circle 1's rightmost point (2R, -R) lines up with circle 2's leftmost point (2R,
                ' -H+R), so no trigonometry is needed.
                If dblHaba = 2 * dblHankei Then
                    dblp1(1, 3) = 0
                    dblp1(2, 3) = dblp1(1, 3) + dblHaba
                    dblp1(1, 4) = dblp1(1, 2)
                    dblp1(2, 4) = -dblTakasa + dblHankei
                    dblp1(1, 5) = dblp1(1, 1) + dblHankei
                    dblp1(2, 5) = dblp1(2, 3) + 2 * dblHankei
                    dblp1(1, 6) = dblp1(1, 2)
                    dblp1(2, 6) = dblp1(2, 4)

                    dblp1(0, 5) = dblp1(1, 1) - dblHankei
                    dblp1(0, 6) = dblp1(2, 6)

                Else
                    ' Direction from the midpoint to the tangent point on circle 1. Example: 180 -
                    ' (36.60 + 63.43) ≈ 79.97 gives the point (35 + 4.69, -50 + 26.52) = (39.69,
                    ' -23.48), which is 20 from (20,-20). Circle 2's point (69.69, -76.52) is its
                    ' mirror image, and (0.31, -23.48) is the mirror across circle 1's centre.
                    dbl_Kaku1 = 180 - (dbl_Bkaku + dbl_Ckaku)

                    dblp1(1, 5) = dbl_xox + (System.Math.Cos((dbl_Kaku1 * dblPai) / 180) * dbl_b)
                    dblp1(2, 5) = dblp1(1, 5) + dblHaba


                    dblp1(1, 6) = dbl_yoy + (System.Math.Sin((dbl_Kaku1 * dblPai) / 180) * dbl_b)
                    dblp1(2, 6) = -dblTakasa - dblp1(1, 6)

                    dblp1(1, 3) = ((dblp1(1, 5) - dblp1(1, 1)) * -1) + dblp1(1, 1)
                    dblp1(2, 3) = dblp1(1, 3) + dblHaba
                    dblp1(1, 4) = dblp1(1, 6)
                    dblp1(2, 4) = dblp1(2, 6)

                    dblp1(0, 5) = dblp1(2, 5) - (2 * dblHaba)
                    dblp1(0, 6) = dblp1(2, 6)

                End If

                ' Splits the pitch into X and Y parts of the line direction, both positive at this
                ' stage; the quadrant tests below set the signs. Example: a line towards (3,4)
                ' with pitch 32 gives (19.2, 25.6).
                If dbl_X = 0 Then
                    dbl_Fukusya_X = 0
                    dbl_Fukusya_Y = dblHaba
                Else

                    dbl_Fukusya_X = dblHaba * Math.Cos(Math.Atan(Math.Abs(dbl_Y / dbl_X)))
                    dbl_Fukusya_Y = dblHaba * Math.Sin(Math.Atan(Math.Abs(dbl_Y / dbl_X)))
                End If

                ' Sets the local arc angles for rows 1 and 2 from the slopes between circle
                ' centres and tangent points, plus the extra sweeps dbl_P12 and dbl_P22 used by
                ' the first and last passes. Only the other branch fills row 0, which is drawn
                ' only when the pitch is below twice the radius.
                If dblHaba > 2 * dblHankei Then

                    dblp2(1, 1) = Math.Abs((Math.Atan((dblp1(1, 2) - dblp1(1, 6)) / (dblp1(1, 1) - dblp1(1, 5))) * 180) / dblPai)

                    dblp2(1, 2) = 180 - Math.Abs((Math.Atan((dblp1(1, 2) - dblp1(1, 6)) / _
                    (dblp1(1, 1) - (dblp1(1, 1) - (dblp1(1, 5) - dblp1(1, 1))))) * 180) / dblPai)

                    dbl_P12 = Math.Abs(Math.Atan((dblp1(1, 2) - dblp1(1, 6)) / (dblp1(1, 1) - _
                    (dblp1(1, 1) - (dblp1(1, 5) - dblp1(1, 1))))) * 180 / dblPai)

                    dblp2(2, 1) = 180 + Math.Abs((Math.Atan((dblp1(1, 2) - dblp1(1, 4)) / _
                    (dblp1(1, 1) - dblp1(1, 3))) * 180) / dblPai)

                    dblp2(2, 2) = 360 - Math.Abs((Math.Atan((dblp1(1, 2) - dblp1(1, 6)) / _
                    (dblp1(1, 1) - dblp1(1, 5))) * 180) / dblPai)

                    dbl_P22 = Math.Abs(Math.Atan((dblp1(1, 2) - dblp1(1, 6)) / _
                    (dblp1(1, 1) - dblp1(1, 5))) * 180 / dblPai)

                Else
                    dblp2(0, 1) = 360 - Math.Abs((Math.Atan(Math.Sqrt((dblHankei ^ 2) - (dblp1(0, 1) ^ 2)) / _
                    dblp1(0, 1)) * 180) / dblPai)

                    dblp2(1, 1) = 360 - Math.Abs((Math.Atan((dblp1(1, 2) - dblp1(1, 6)) / _
                    (dblp1(1, 1) - dblp1(1, 5))) * 180) / dblPai)

                    dblp2(1, 2) = 180 + Math.Abs((Math.Atan((dblp1(1, 2) - dblp1(1, 4)) / _
                        (dblp1(1, 1) - dblp1(1, 3))) * 180) / dblPai)

                    dblp2(2, 1) = 180 - Math.Abs((Math.Atan((dblp1(1, 2) - dblp1(1, 4)) / _
                    (dblp1(1, 1) - dblp1(1, 3))) * 180) / dblPai)

                    dblp2(2, 2) = Math.Abs((Math.Atan((dblp1(1, 2) - dblp1(1, 6)) / _
                    (dblp1(1, 1) - dblp1(1, 5))) * 180) / dblPai)

                    dblp2(0, 2) = dblp2(2, 2)

                End If

                ' Mod 2 gives 1 for an odd count and 0 for an even one.
                bln_Hantei1 = intkaisu Mod 2 '偶数：false(0) 奇数：true(1)を返す

                If bln_Hantei1 <> 0 Then
                    ' The closing arc on circle 1 starts from a different angle depending on
                    ' whether an odd count ends on the lower circle.
                    dblp2(3, 1) = dblp2(0, 1) - 180
                Else
                    dblp2(3, 1) = dblp2(1, 1)
                End If

                dblp2(4, 2) = 360 - dblp2(0, 1) + 180
                dblp2(3, 2) = dblp2(1, 2)
                dblp2(4, 1) = dblp2(2, 1)

                ' dblHoukouX/Y go back to the unshifted hp2, undoing the far-end move made
                ' earlier; the drawing below uses only dbl_X, dbl_Y, the step vector and the start
                ' point.
                dbl_Ox = dblX1
                dbl_Oy = dblY1
                dblHoukouX = dblX2
                dblHoukouY = dblY2

                ' Turns dbl_X/dbl_Y into a 0 to 360 line angle and gives the step vector its
                ' signs. Example: (-3,4) gives Atan(4/3) ≈ 53.13, so the angle is 180 - 53.13 =
                ' 126.87 and the step's X turns negative.
                If dbl_X = 0 And dbl_Y > 0 Then
                    dbl_kaku = 90
                    dbl_Fukusya_X = 0
                    dbl_Fukusya_Y = dbl_Fukusya_Y
                    dbl_enkaku = 90
                ElseIf dbl_X = 0 And dbl_Y < 0 Then
                    dbl_kaku = 270
                    dbl_Fukusya_X = 0
                    dbl_Fukusya_Y = -1 * dbl_Fukusya_Y
                    dbl_enkaku = 270
                Else
                    'add start 2006.12.21
                    dbl_kakudo_1 = Math.Atan(Math.Abs(dbl_Y / dbl_X)) * 180 / dblPai
                    If dbl_X <= 0 And dbl_Y >= 0 Then
                        dbl_kaku = 180 - dbl_kakudo_1 '２象限
                        dbl_Fukusya_X = -1 * dbl_Fukusya_X
                        dbl_enkaku = dbl_kaku

                    ElseIf dbl_X >= 0 And dbl_Y >= 0 Then

                        dbl_kaku = dbl_kakudo_1  '１象限

                        dbl_enkaku = dbl_kaku       '２００６．１２．２１

                    ElseIf dbl_X <= 0 And dbl_Y <= 0 Then
                        dbl_kaku = 180 + dbl_kakudo_1 '３象限以降の時…へ向かってＸ移動               X座標を−
                        dbl_Fukusya_X = -1 * dbl_Fukusya_X
                        dbl_Fukusya_Y = -1 * dbl_Fukusya_Y
                        dbl_enkaku = dbl_kaku


                    ElseIf dbl_X >= 0 And dbl_Y <= 0 Then
                        dbl_kaku = 360 - dbl_kakudo_1
                        dbl_Fukusya_Y = -1 * dbl_Fukusya_Y '4象限（２００６．１２．２１）
                        dbl_enkaku = dbl_kaku
                    End If
                    'add end 2006.12.21
                End If


                ' Rotates the local points of rows 0 to 2 about the origin by dbl_kaku, using the
                ' standard rotation matrix.
                For intI = 0 To 2
                    For intJ = 1 To 5 Step 2
                        '-----------ソード部の計算--------------
                        dbl_Cpx = dblp1(intI, intJ)
                        dbl_Cpy = dblp1(intI, intJ + 1)
                        dblkp1(intI, intJ) = (Math.Cos(dbl_kaku * dblPai / 180) * dbl_Cpx) - _
                        (Math.Sin(dbl_kaku * dblPai / 180) * dbl_Cpy)
                        dblkp1(intI, intJ + 1) = (Math.Sin(dbl_kaku * dblPai / 180) * dbl_Cpx) + _
                        (Math.Cos(dbl_kaku * dblPai / 180) * dbl_Cpy)
                    Next
                Next

                ' Moves the rotated points to the start point. Rows 3 and 4 of dblkp1 are never
                ' written, so those rows of dblp1 become the start point itself.
                For intK = 0 To 4
                    For intM = 1 To 5 Step 2
                        dblp1(intK, intM) = dblkp1(intK, intM) + dblKitenX
                        dblp1(intK, intM + 1) = dblkp1(intK, intM + 1) + dblKitenY
                    Next
                Next

                ' Turns local arc angles into drawing angles, subtracting 360 once when the sum
                ' reaches it. Example: 300 + 100 = 400 becomes 40.
                For intN = 1 To 2
                    For intI = 0 To 4
                        dblp2(intI, intN) = dblp2(intI, intN) + dbl_enkaku
                        If dblp2(intI, intN) >= 360 Then
                            dblp2(intI, intN) = dblp2(intI, intN) - 360
                        End If
                    Next
                Next

                ' The width line goes in front of anything already in wbuff, so it is written
                ' before the first drawing line; intJ is reused here as a plain integer.
                If CheckBox3.CheckState = CheckState.Checked Then
                    'TextBox4で指定した線幅を付加する
                    intJ = Val(TextBox4.Text)
                    wbuff.Insert(0, "lw" & intJ & vbCrLf)

                End If

                ' Every drawing line is prefixed with the z1 line when hatching is on; Wall mode
                ' always adds it.
                If strMode = "Normal" Then
                    '--------ハッチ属性の計算----------
                    If CheckBox5.CheckState = CheckState.Checked Then
                        strZen = "z1" & vbCrLf
                    End If
                Else
                    strZen = "z1" & vbCrLf
                End If

                Try


                    shtFlNo = FreeFile()
                    ' Normal mode replaces temp.txt, while Wall mode appends to whatever the file
                    ' already holds.
                    If strMode = "Normal" Then
                        FileOpen(shtFlNo, strOutPutFoldName & "temp.txt", OpenMode.Output, OpenAccess.Write)
                    Else


                        FileOpen(shtFlNo, strOutPutFoldName & "temp.txt", OpenMode.Append, OpenAccess.Write)


                    End If

                    ' When the pitch is below twice the radius, the circles overlap the previous
                    ' period, so a lead-in arc on row 0 and its joining segment are written first.
                    If dblHaba < 2 * dblHankei Then

                        With wbuff1
                            .Append(strZen)
                            .Append("ci ")
                            .Append(CStr(dblp1(0, 1)))
                            .Append(" ")
                            .Append(CStr(dblp1(0, 2)))
                            .Append(" ")
                            .Append(CStr(dblHankei))
                            .Append(" ")
                            .Append(CStr(dblp2(0, 1)))
                            .Append(" ")
                            .Append(CStr(dblp2(0, 2)))
                            .Append(vbCrLf)
                        End With


                        '文字列に加算する
                        With wbuff
                            .Append(wbuff1.ToString())
                            .Append(strZen)
                            .Append(CStr(dblp1(0, 5)))
                            .Append(" ")
                            .Append(CStr(dblp1(0, 6)))
                            .Append(" ")
                            .Append(CStr(dblp1(1, 3)))
                            .Append(" ")
                            .Append(CStr(dblp1(1, 4)))
                            .Append(vbCrLf)
                        End With

                    End If
                    ' The first write carries the width line and lead-in when present, and an
                    ' empty line when neither was added.
                    PrintLine(shtFlNo, wbuff.ToString())
                    wbuff.Length = 0

                    ' Keeps the unextended end angle of circle 1 so passes after the first can
                    ' restore it.
                    dbl_P13 = dblp2(1, 2)

                    ' The pass count is the count of pitches halved and rounded up, since each
                    ' pass draws two pitches. Example: 5 gives Int(3.4) = 3 and 6 gives Int(3.9) =
                    ' 3. Each pass writes an arc on circle 1, the tangent segment, an arc on
                    ' circle 2 and the segment to the next circle 1, all shifted by (intI - 1)
                    ' double steps.
                    For intI = 1 To Int(intkaisu / 2 + 0.9)


                        ' 始まり < = 終わり ,　ステップ

                        If intI = 1 Then
                            ' Only the first arc on circle 1 is extended by dbl_P12 so the profile
                            ' begins at its start edge.
                            dblp2(1, 2) = dblp2(1, 2) + dbl_P12
                            If dblp2(1, 2) >= 360 Then
                                dblp2(1, 2) = dblp2(1, 2) - 360
                            End If

                        Else
                            dblp2(1, 2) = dbl_P13

                        End If


                        ' With an odd count, the last pass ends on circle 2, whose arc is extended
                        ' by dbl_P22 to close the profile.
                        If bln_Hantei1 <> 0 And intI = Int(intkaisu / 2 + 0.9) Then   '偶数：false(0) 奇数：true(1)を返す '1
                            dblp2(2, 2) = dblp2(2, 2) + dbl_P22
                            If dblp2(2, 2) >= 360 Then
                                dblp2(2, 2) = dblp2(2, 2) - 360
                            End If
                        End If

                        With wbuff
                            .Append(strZen)
                            .Append("ci ")
                            .Append(CStr(dblp1(1, 1) + ((intI - 1) * 2 * dbl_Fukusya_X)))
                            .Append(" ")
                            .Append(CStr(dblp1(1, 2) + ((intI - 1) * 2 * dbl_Fukusya_Y)))
                            .Append(" ")
                            .Append(CStr(dblHankei))
                            .Append(" ")
                            .Append(CStr(dblp2(1, 1)))
                            .Append(" ")
                            .Append(CStr(dblp2(1, 2)))
                            .Append(vbCrLf)

                            .Append(strZen)
                            .Append(CStr(dblp1(1, 5) + ((intI - 1) * 2 * dbl_Fukusya_X)))
                            .Append(" ")
                            .Append(CStr(dblp1(1, 6) + ((intI - 1) * 2 * dbl_Fukusya_Y)))
                            .Append(" ")
                            .Append(CStr(dblp1(2, 3) + ((intI - 1) * 2 * dbl_Fukusya_X)))
                            .Append(" ")
                            .Append(CStr(dblp1(2, 4) + ((intI - 1) * 2 * dbl_Fukusya_Y)))
                            .Append(vbCrLf)

                            .Append(strZen)
                            .Append("ci ")
                            .Append(CStr(dblp1(2, 1) + ((intI - 1) * 2 * dbl_Fukusya_X)))
                            .Append(" ")
                            .Append(CStr(dblp1(2, 2) + ((intI - 1) * 2 * dbl_Fukusya_Y)))
                            .Append(" ")
                            .Append(CStr(dblHankei))
                            .Append(" ")
                            .Append(CStr(dblp2(2, 1)))
                            .Append(" ")
                            .Append(CStr(dblp2(2, 2)))
                            .Append(vbCrLf)
                        End With


                        ' On the last pass of an odd count, the segment to the following circle is
                        ' written only when the pitch is below twice the radius.
                        If bln_Hantei1 <> 0 And intI = Int(intkaisu / 2 + 0.9) Then

                            If dblHaba >= 2 * dblHankei Then
                            Else
                                With wbuff
                                    .Append(strZen)
                                    .Append(CStr(dblp1(2, 5) + ((intI - 1) * 2 * dbl_Fukusya_X)))
                                    .Append(" ")
                                    .Append(CStr(dblp1(2, 6) + ((intI - 1) * 2 * dbl_Fukusya_Y)))
                                    .Append(" ")
                                    .Append(CStr(dblp1(1, 3) + (intI * 2 * dbl_Fukusya_X)))
                                    .Append(" ")
                                    .Append(CStr(dblp1(1, 4) + (intI * 2 * dbl_Fukusya_Y)))
                                    .Append(vbCrLf)
                                End With
                            End If
                        Else
                            With wbuff
                                .Append(strZen)
                                .Append(CStr(dblp1(2, 5) + ((intI - 1) * 2 * dbl_Fukusya_X)))
                                .Append(" ")
                                .Append(CStr(dblp1(2, 6) + ((intI - 1) * 2 * dbl_Fukusya_Y)))
                                .Append(" ")
                                .Append(CStr(dblp1(1, 3) + (intI * 2 * dbl_Fukusya_X)))
                                .Append(" ")
                                .Append(CStr(dblp1(1, 4) + (intI * 2 * dbl_Fukusya_Y)))
                                .Append(vbCrLf)
                            End With

                        End If


                        ' Each pass is written as one PrintLine and wbuff is emptied so the next
                        ' pass starts fresh.
                        PrintLine(shtFlNo, wbuff.ToString())
                        wbuff.Length = 0

                    Next

                    ' After the loop, intI is one past its upper bound, so (intI - 1) equals the
                    ' number of passes. Example: 6 pitches give 3 passes and place the closing arc
                    ' 6 steps beyond the first centre.
                    If bln_Hantei1 <> 0 Then
                        With wbuff
                            .Append("ci ")
                            .Append(CStr(dblp1(1, 1) + ((intI - 1) * 2 * dbl_Fukusya_X)))
                            .Append(" ")
                            .Append(CStr(dblp1(1, 2) + ((intI - 1) * 2 * dbl_Fukusya_Y)))
                            .Append(" ")
                            .Append(CStr(dblHankei))
                            .Append(" ")
                            .Append(CStr(dblp2(3, 1)))
                            .Append(" ")
                            .Append(CStr(dblp2(3, 2)))
                            .Append(vbCrLf)
                        End With

                        ' For an odd count with pitch at least twice the radius, the closing arc
                        ' just built is discarded, so the write below outputs an empty line.
                        If dblHaba >= 2 * dblHankei Then
                            wbuff.Length = 0
                        End If
                    Else
                        With wbuff
                            .Append("ci ")
                            .Append(CStr(dblp1(1, 1) + ((intI - 1) * 2 * dbl_Fukusya_X)))
                            .Append(" ")
                            .Append(CStr(dblp1(1, 2) + ((intI - 1) * 2 * dbl_Fukusya_Y)))
                            .Append(" ")
                            .Append(CStr(dblHankei))
                            .Append(" ")
                            .Append(CStr(dblp2(3, 1)))
                            .Append(" ")
                            .Append(CStr(dblp2(3, 2)))
                            .Append(vbCrLf)

                            If dblHaba < 2 * dblHankei Then 'ここに変更 20100122
                                .Append(strZen)
                                .Append(CStr(dblp1(1, 5) + ((intI - 1) * 2 * dbl_Fukusya_X)))
                                .Append(" ")
                                .Append(CStr(dblp1(1, 6) + ((intI - 1) * 2 * dbl_Fukusya_Y)))
                                .Append(" ")
                                .Append(CStr(dblp1(2, 3) + ((intI - 1) * 2 * dbl_Fukusya_X)))
                                .Append(" ")
                                .Append(CStr(dblp1(2, 4) + ((intI - 1) * 2 * dbl_Fukusya_Y)))
                                .Append(vbCrLf)

                                .Append(strZen)
                                .Append("ci ")
                                .Append(CStr(dblp1(2, 1) + ((intI - 1) * 2 * dbl_Fukusya_X)))
                                .Append(" ")
                                .Append(CStr(dblp1(2, 2) + ((intI - 1) * 2 * dbl_Fukusya_Y)))
                                .Append(" ")
                                .Append(CStr(dblHankei))
                                .Append(" ")
                                .Append(CStr(dblp2(4, 1)))
                                .Append(" ")
                                ' Str, unlike CStr, puts a leading space before a non-negative
                                ' number and always uses a period as the decimal mark.
                                .Append(Str(dblp2(4, 2)))
                                .Append(vbCrLf)

                            End If

                        End With

                    End If
                    ' wbuff is not emptied after this final write, so its contents stay in the
                    ' field after works returns.
                    PrintLine(shtFlNo, wbuff.ToString())

                    ' The rectangle corners are rotated about the start point by the line angle,
                    ' turning the axis-aligned rectangle back onto the drawn line.
                    If CheckBox4.CheckState = CheckState.Checked Then

                        For i = 1 To 3
                            dblZx(i) = Kaiten_Zahyou_keisan_X(dbl_Zx(i), dbl_Zy(i), dbl_Zx(0), dbl_Zy(0), dbl_Line_kaku)
                            dblZy(i) = Kaiten_Zahyou_keisan_Y(dbl_Zx(i), dbl_Zy(i), dbl_Zx(0), dbl_Zy(0), dbl_Line_kaku)
                        Next

                        With wbuff_1

                            '色は、PictureBox2の色を使う
                            .Append("lc10 ")
                            ' ColorTranslator.ToWin32 gives the chosen colour as a single Win32
                            ' colour integer.
                            .Append(CStr(ColorTranslator.ToWin32(PictureBox2.BackColor)))
                            .Append(vbCrLf)
                            .Append("sl ")
                            .Append(CStr(dbl_Zx(0)))
                            .Append(" ")
                            .Append(CStr(dbl_Zy(0)))
                            .Append(" ")
                            .Append(CStr(dblZx(1)))
                            .Append(" ")
                            .Append(CStr(dblZy(1)))
                            .Append(" ")
                            .Append(CStr(dblZx(2)))
                            .Append(" ")
                            .Append(CStr(dblZy(2)))
                            .Append(" ")
                            .Append(CStr(dblZx(3)))
                            .Append(" ")
                            .Append(CStr(dblZy(3)))
                            .Append(vbCrLf)

                            PrintLine(shtFlNo, .ToString())
                        End With

                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message, Me.Text)
                Finally
                    ' FileClose with no argument closes every file opened with FileOpen, including
                    ' the one opened above.
                    FileClose()

                End Try
                ' Reached even when the write threw, since the Catch only shows the message.
                Return True
            End If

        End If

    End Function

    ''' <summary>
    ''' The settings are saved and the program exits only when works succeeds; after any failure the
    ''' dialog stays open for another try.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        '--------------------------------------------------------------------------
        '非チェックの場合はメッセージ

        If Not InputCheck() Then
            MsgBox(strErrorMessage(intErrorNo), MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If


        ''nami.datへの書き込み処理

        If works() Then
            Call Save_setting()
            Me.Close()

            System.Windows.Forms.Application.Exit()


        End If

    End Sub

    ''' <summary>
    ''' Exits without writing temp.txt or saving nami_.dat.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        System.Windows.Forms.Application.Exit()
    End Sub

    ''' <summary>
    ''' PictureBox2's background colour is what works writes for the solid fill, so the chosen
    ''' colour is stored there.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'PictureBox2にユーザーが選択した色を表示する
            PictureBox2.BackColor = ColorDialog1.Color
        End If

        '使い終ったダイアログボックスを破棄する
        ColorDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' An empty box or one that does not start with a positive number is replaced at once. Setting
    ''' Text here raises TextChanged again, which then passes the test.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        If Val(TextBox1.Text) <= 0 Then

            TextBox1.Text = 100
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged


        If Val(TextBox2.Text) <= 0 Then

            TextBox2.Text = 20
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

        If Val(TextBox3.Text) <= 0 Then

            TextBox3.Text = 30
        End If

    End Sub

    ''' <summary>
    ''' Rotates a point about a pivot by the given degrees and returns the new X, using the
    ''' form-level dblPai that works sets. Before that value is set, the angle becomes 0 and the
    ''' point comes back unmoved. Example: (10,0) about (0,0) by 90 gives X ≈ 0.
    ''' </summary>
    Public Function Kaiten_Zahyou_keisan_X(ByVal dbl_Kaiten_Zahyou_X As Double, ByVal dbl_Kaiten_Zahyou_Y As Double, ByVal dbl_Kiten_X As Double, ByVal dbl_Kiten_Y As Double, ByVal dbl_kakudo As Double) As Double

        '******講演用メモ******'
        'dbl_Kaiten_Zahyou_Xは回転させる座標のX座標
        'dbl_Kaiten_Zahyou_Yは回転させる座標のY座標
        'dbl_Kiten_Xは 回転の中心座標となる、始点のX座標
        'dbl_Kiten_Yは 回転の中心座標となる、始点のY座標
        'dbl_kakudoは回転させる角度
        '*********************'

        '回転行列を使用
        'Rotated_X = cos(kakudo)(x-Kiten_X) - sin(kakudo)(y-Kiten_Y) + Kiten_X
        'Rotated_Y = sin(kakudo)(x-Kiten_X) + cos(kakudo)(y-Kiten_Y) + Kiten_Y
        '**************************'
        Dim Kaiten_Zahyou_X As Double
        Dim Kaiten_Zahyou_Y As Double
        Dim Kiten_X As Double
        Dim Kiten_Y As Double
        Dim Normal_X As Double
        Dim Normal_Y As Double

        Kaiten_Zahyou_X = dbl_Kaiten_Zahyou_X
        Kaiten_Zahyou_Y = dbl_Kaiten_Zahyou_Y
        Kiten_X = dbl_Kiten_X
        Kiten_Y = dbl_Kiten_Y

        '***原点補正を加味し、回転変換を行う***
        Normal_X = ((System.Math.Cos(dbl_kakudo * dblPai / 180) * (Kaiten_Zahyou_X - Kiten_X)) - _
        (System.Math.Sin(dbl_kakudo * dblPai / 180) * (Kaiten_Zahyou_Y - Kiten_Y))) + Kiten_X

        Normal_Y = ((System.Math.Sin(dbl_kakudo * dblPai / 180) * (Kaiten_Zahyou_X - Kiten_X)) + _
        (System.Math.Cos(dbl_kakudo * dblPai / 180) * (Kaiten_Zahyou_Y - Kiten_Y))) + Kiten_Y

        Kaiten_Zahyou_keisan_X = Normal_X

    End Function

    ''' <summary>
    ''' Twin of Kaiten_Zahyou_keisan_X: same rotation, returning Y instead. Example: (10,0) about
    ''' (0,0) by 90 gives Y ≈ 10.
    ''' </summary>
    Public Function Kaiten_Zahyou_keisan_Y(ByVal dbl_Kaiten_Zahyou_X As Double, ByVal dbl_Kaiten_Zahyou_Y As Double, ByVal dbl_Kiten_X As Double, ByVal dbl_Kiten_Y As Double, ByVal dbl_kakudo As Double) As Double

        '******講演用メモ******'
        'dbl_Kaiten_Zahyou_Xは回転させる座標のX座標
        'dbl_Kaiten_Zahyou_Yは回転させる座標のY座標
        'dbl_Kiten_Xは 回転の中心座標となる、始点のX座標
        'dbl_Kiten_Yは 回転の中心座標となる、始点のY座標
        'dbl_kakudoは回転させる角度
        '*********************'

        '回転行列を使用
        'Rotated_X = cos(kakudo)(x-Kiten_X) - sin(kakudo)(y-Kiten_Y) + Kiten_X
        'Rotated_Y = sin(kakudo)(x-Kiten_X) + cos(kakudo)(y-Kiten_Y) + Kiten_Y
        '**************************'
        Dim Kaiten_Zahyou_X As Double
        Dim Kaiten_Zahyou_Y As Double
        Dim Kiten_X As Double
        Dim Kiten_Y As Double
        Dim Normal_X As Double
        Dim Normal_Y As Double

        Kaiten_Zahyou_X = dbl_Kaiten_Zahyou_X
        Kaiten_Zahyou_Y = dbl_Kaiten_Zahyou_Y
        Kiten_X = dbl_Kiten_X
        Kiten_Y = dbl_Kiten_Y

        '***原点補正を加味し、回転変換を行う***
        Normal_X = ((System.Math.Cos(dbl_kakudo * dblPai / 180) * (Kaiten_Zahyou_X - Kiten_X)) - _
        (System.Math.Sin(dbl_kakudo * dblPai / 180) * (Kaiten_Zahyou_Y - Kiten_Y))) + Kiten_X

        Normal_Y = ((System.Math.Sin(dbl_kakudo * dblPai / 180) * (Kaiten_Zahyou_X - Kiten_X)) + _
        (System.Math.Cos(dbl_kakudo * dblPai / 180) * (Kaiten_Zahyou_Y - Kiten_Y))) + Kiten_Y

        Kaiten_Zahyou_keisan_Y = Normal_Y

    End Function


    ''' <summary>
    ''' The colour button is usable only while the solid option is on, since the colour is written
    ''' only with the solid.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Select Case CheckBox4.Checked
            Case True
                Button3.Enabled = True

            Case False
                Button3.Enabled = False

        End Select

    End Sub
End Class

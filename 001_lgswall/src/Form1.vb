' Collects the settings for one drawing run on a Windows form, checks them, and then runs the
' output steps in a fixed order before ending the application. The run button reads the scale of
' the default layer group from CL.JwcTempData and the two offsets into shared fields, then calls
' InputCheck, which depends on those offsets already being set. On success it picks the data
' subfolder, calls works, writes strWbuff to temp.txt, saves the settings and, if asked, calls
' Trance_Nami. InputCheck reports failures through the shared bytErr_no and strErr_mes. Closing
' the form by any route ends the application through FormClosed.
Imports System.io.file
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "  メンバー宣言 "
    ''' <summary>
    ''' These controls are declared WithEvents so that event handlers can attach to them with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ComboBox30 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox31 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox36 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox37 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox38 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
#End Region

    ''' <summary>
    ''' Closes the form without validating or writing anything; FormClosed then ends the
    ''' application.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Reads the scale by parsing strDefGlay as hexadecimal and adding 1 to get the index into
    ''' strHs. For example, strDefGlay "A" gives &amp;HA = 10, so the code reads strHs(11). CInt
    ''' throws if that entry is not numeric.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'データ部に登録されている尺度を読込み
        intGlayScale = CInt(CL.JwcTempData.SudtHeader.strHs(CInt(CDbl("&H" & CL.JwcTempData.SudtHeader.strDefGlay) + 1)))

        ' A denominator of 60 or more asks for confirmation, so 1/100 prompts and 1/50 does not.
        ' The default button is No, so pressing Enter cancels.
        If intGlayScale >= 60 Then
            Select Case MessageBox.Show("書き込むレイヤグループの縮尺が【 1/" & intGlayScale & " 】ですが続けますか？。", _
                                        Me.Text, _
                                        MessageBoxButtons.YesNo, _
                                        MessageBoxIcon.Question, _
                                        MessageBoxDefaultButton.Button2, _
                                        MessageBoxOptions.DefaultDesktopOnly)
                Case DialogResult.No
                    ' Application.Exit only starts shutdown and returns, so Exit Sub is what stops
                    ' validation and file writing from running afterwards.
                    Application.Exit()
                    Exit Sub
            End Select
        End If

        '基点とLGSの離れ
        dblHanareL = Val(TextBox5.Text)
        ' Val reads the leading number and ignores the rest, so "12.5mm" gives 12.5 and an empty
        ' box gives 0. Both offsets must be set before InputCheck, because it compares them with
        ' 100.
        dblHanareR = Val(TextBox6.Text)

        '入力チェック
        If InputCheck() = False Then
            ' Code 10 means the user already saw a dialog and chose No, or was shown a message
            ' directly, so no second message is shown.
            If bytErr_no = 10 Then
                Exit Sub
            Else
                ' The message text is looked up by the code InputCheck left in bytErr_no;
                ' InputCheck refills entries 0 to 3 on every call.
                MsgBox(strErr_mes(bytErr_no), MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
        End If

        '使用するファイル
        If CheckBox6.Checked = True Then
            ' The checkbox selects which data subfolder name is stored for the later steps.
            strSubFoldName = "lgsdata\"
        Else
            strSubFoldName = "lgsdata_light\"
        End If

        '描画カラーを決定
        works()

        'テキストデータ用として書込み部に書込み
        Write_TempTextData()    'temp.txt

        ' The settings are saved only after validation has passed and temp.txt has been written.
        Save_Setting()


        ' Trance_Nami runs only when the checkbox is ticked, and only after temp.txt and the
        ' settings have been written.
        If CheckBox3.Checked Then
            Trance_Nami()
        End If

        ' Closing raises FormClosed, which ends the application, so this run ends the session.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Writes the whole of strWbuff to temp.txt in strFoldName, using a free file number that is
    ''' released again afterwards.
    ''' </summary>
    Private Sub Write_TempTextData()
        'テキストデータを作成
        Dim Filenum As Integer
        Filenum = FreeFile()                   '空のファイル番号を取得し・・・
        '見える化するときはめんどくさいから・・・

        If blnCheckState Then
            ' When blnCheckState is set, the output folder is replaced with a fixed local folder,
            ' and strFoldName keeps that value for later use.
            strFoldName = "D:\Lorrevik\Desktop\"
        End If


        ' Output mode creates the file, or empties an existing one. LockWrite stops other
        ' processes from writing to it while it is open.
        FileOpen(Filenum, strFoldName & "temp.txt", OpenMode.Output, OpenAccess.Default, OpenShare.LockWrite)     'ファイルを開く......

        ' Print writes the text as it is, with no newline added after it.
        Print(Filenum, strWbuff.ToString)            'データを書き込む……

        ' Closing the file flushes it and frees the number, so the next FreeFile call can return
        ' it again.
        FileClose(Filenum)
    End Sub


    ''' <summary>
    ''' Runs its checks in order and stops at the first failure: it sets bytErr_no, usually moves
    ''' focus to the control at fault, and returns False. Code 10 means the user declined a
    ''' confirmation, or a message was already shown here. Because some checks are dialogs, one call
    ''' can show several questions before it returns.
    ''' </summary>
    Private Function InputCheck() As Boolean
        strErr_mes(0) = "起点の指定が不正です。"
        strErr_mes(1) = "未入力の項目があります。"
        strErr_mes(2) = "左側の開口補強の指定はできません。"
        strErr_mes(3) = "右側の開口補強の指定はできません。"

        '最初に…
        '単独がどちらなのか、調べるときの起点指定
        If ComboBox1.SelectedIndex = -1 Then
            ' No start point chosen gives code 0; the checks after this one assume a selection
            ' exists.
            bytErr_no = 0
            ComboBox1.Focus()
            Return False
        End If

        ' Only start points 0 and 4 take a typed value, each in its own box; indexes 1 to 3 need
        ' no text.
        Select Case ComboBox1.SelectedIndex
            Case 0  'Lｇｓの場合
                If TextBox1.Text = "" Then
                    bytErr_no = 1  '未入力の項目があります
                    TextBox1.Focus()
                    Return False
                End If
            Case 4  'Rｇｓの場合
                If TextBox2.Text = "" Then
                    bytErr_no = 1  '未入力の項目があります
                    TextBox2.Focus()
                    Return False
                End If
        End Select

        '開口補強１。片方だけの記入にならないよう
        If ComboBox12.SelectedIndex > 0 And ComboBox9.SelectedIndex = -1 Then
            ' When the first box of a pair is past index 0, its partner must have a selection;
            ' index 0 or no selection skips the check. The same rule applies to the pairs 13/10,
            ' 14/11, 3/6, 4/7 and 5/8.
            bytErr_no = 1  '未入力の項目があります
            ComboBox9.Focus()
            Return False
        End If
        If ComboBox13.SelectedIndex > 0 And ComboBox10.SelectedIndex = -1 Then
            bytErr_no = 1  '未入力の項目があります
            ComboBox10.Focus()
            Return False
        End If
        If ComboBox14.SelectedIndex > 0 And ComboBox11.SelectedIndex = -1 Then
            bytErr_no = 1  '未入力の項目があります
            ComboBox11.Focus()
            Return False
        End If

        If ComboBox3.SelectedIndex > 0 And ComboBox6.SelectedIndex = -1 Then
            bytErr_no = 1  '未入力の項目があります
            ComboBox6.Focus()
            Return False
        End If
        If ComboBox4.SelectedIndex > 0 And ComboBox7.SelectedIndex = -1 Then
            bytErr_no = 1  '未入力の項目があります
            ComboBox7.Focus()
            Return False
        End If
        If ComboBox5.SelectedIndex > 0 And ComboBox8.SelectedIndex = -1 Then
            bytErr_no = 1  '未入力の項目があります
            ComboBox8.Focus()
            Return False
        End If

        ' Having both size checkboxes ticked is allowed only when the user confirms it.
        If CheckBox4.CheckState = CheckState.Checked And _
           CheckBox5.CheckState = CheckState.Checked Then
            Select Case MessageBox.Show("ＬＧＳサイズの記入が重複していますが宜しいか？。", _
                                        Me.Text, _
                                        MessageBoxButtons.YesNo, _
                                        MessageBoxIcon.Question, _
                                        MessageBoxDefaultButton.Button1, _
                                        MessageBoxOptions.DefaultDesktopOnly)
                Case DialogResult.No
                    bytErr_no = 10
                    Return False
            End Select
        End If
        ' Having neither size checkbox ticked is likewise allowed only when the user confirms it.
        If CheckBox4.CheckState = CheckState.Unchecked And _
          CheckBox5.CheckState = CheckState.Unchecked Then
            Select Case MessageBox.Show("ＬＧＳサイズの記入がありませんが宜しいか？。", _
                                        Me.Text, _
                                        MessageBoxButtons.YesNo, _
                                        MessageBoxIcon.Question, _
                                        MessageBoxDefaultButton.Button1, _
                                        MessageBoxOptions.DefaultDesktopOnly)
                Case DialogResult.No
                    bytErr_no = 10
                    Return False
            End Select
        End If

        ' The left offset is questioned only when RadioButton1 is checked. For example, 150
        ' prompts and exactly 100 does not.
        If RadioButton1.Checked = True Then
            If dblHanareL > 100 Then
                Select Case MessageBox.Show("基点からの離れが多すぎませんか？。" & vbCrLf & vbCrLf & _
                                            "このまま実行しますか？。", _
                                            Me.Text, _
                                            MessageBoxButtons.YesNo, _
                                            MessageBoxIcon.Question, _
                                            MessageBoxDefaultButton.Button1, _
                                            MessageBoxOptions.DefaultDesktopOnly)
                    Case DialogResult.No
                        bytErr_no = 10
                        Return False
                End Select
            End If

        End If

        ' This is the same test for the right offset, applied only when RadioButton6 is checked.
        If RadioButton6.Checked = True Then
            If dblHanareR > 100 Then
                Select Case MessageBox.Show("基点からの離れが多すぎませんが？。" & vbCrLf & vbCrLf & _
                                            "このまま実行しますか？。", _
                                            Me.Text, _
                                            MessageBoxButtons.YesNo, _
                                            MessageBoxIcon.Question, _
                                            MessageBoxDefaultButton.Button1, _
                                            MessageBoxOptions.DefaultDesktopOnly)
                    Case DialogResult.No
                        bytErr_no = 10
                        Return False
                End Select
            End If
        End If

        ' Indexes 0 to 4 have no extra rule here; only 5 to 9 limit which reinforcement option may
        ' be chosen.
        Select Case ComboBox2.SelectedIndex
            Case 0  'ｎｃ1
                'メーカー確認済みに従います。
            Case 1  'ｎｃ2 
                'メーカー確認済みに従います。
            Case 2  'ｎｃ3
                'メーカー確認済みに従います。
            Case 3  'ｎｃ3+
                'メーカー確認済みに従います。
            Case 4  'ｎｃ4 
                'メーカー確認済みに従います。
            Case 5  '１００５
                ' For index 5, the radio selection is moved, a message is shown right here, and
                ' bytErr_no ends at 10, so Button1_Click adds no second message.
                If RadioButton3.Checked = True Then
                    bytErr_no = 2  '左側の開口補強の指定はできません
                    RadioButton1.Checked = True  '右側に変更
                    MsgBox("開口補強サイズは、メーカーの仕様を確認してください。", MsgBoxStyle.Critical, Me.Text)
                    bytErr_no = 10
                    Return False
                End If
                If RadioButton4.Checked = True Then
                    bytErr_no = 3  '右側の開口補強の指定はできません
                    RadioButton6.Checked = True  '左側に変更
                    MsgBox("開口補強サイズは、メーカーの仕様を確認してください。", MsgBoxStyle.Critical, Me.Text)
                    bytErr_no = 10
                    Return False
                End If
            Case 6 'ｎｍ1
                ' For indexes 6 to 9, the radio selection is moved and code 2 or 3 is returned, so
                ' Button1_Click shows strErr_mes(2) or (3).
                If RadioButton3.Checked = True Then
                    bytErr_no = 2  '左側の開口補強の指定はできません
                    RadioButton1.Checked = True  '右側に変更

                    Return False
                End If
                If RadioButton4.Checked = True Then
                    bytErr_no = 3  '右側の開口補強の指定はできません
                    RadioButton6.Checked = True  '左側に変更

                    Return False
                End If
            Case 7 'ｎｍ2
                If RadioButton3.Checked = True Then
                    bytErr_no = 2  '左側の開口補強の指定はできません
                    RadioButton1.Checked = True  '右側に変更

                    Return False
                End If
                If RadioButton4.Checked = True Then
                    bytErr_no = 3  '右側の開口補強の指定はできません
                    RadioButton6.Checked = True  '左側に変更

                    Return False
                End If
            Case 8 'ｎｍ3
                If RadioButton3.Checked = True Then
                    bytErr_no = 2  '左側の開口補強の指定はできません
                    RadioButton1.Checked = True  '右側に変更

                    Return False
                End If
                If RadioButton4.Checked = True Then
                    bytErr_no = 3  '右側の開口補強の指定はできません
                    RadioButton6.Checked = True  '左側に変更

                    Return False
                End If
            Case 9 'ｎｍ4
                If RadioButton3.Checked = True Then
                    bytErr_no = 2  '左側の開口補強の指定はできません
                    RadioButton1.Checked = True  '右側に変更

                    Return False
                End If
                If RadioButton4.Checked = True Then
                    bytErr_no = 3  '右側の開口補強の指定はできません
                    RadioButton6.Checked = True  '左側に変更

                    Return False
                End If

        End Select

        ' This checks the format of the same box the first start-point check looked at, and
        ' returns codes 7 to 9.
        Select Case ComboBox1.SelectedIndex
            Case 0  'Lｇｓの場合
                ' The whole text must be ASCII digits and the "." that TextBox1_KeyPress lets
                ' through, so mixed text like "a1" or "１2" stops here.
                If Regex.IsMatch(TextBox1.Text, "^[0-9.]+$") = False Then
                    bytErr_no = 7  '半角数字を入力してください
                    TextBox1.Focus()
                    Return False
                End If
                ' A full-width character makes the Shift_JIS byte count larger than the character
                ' count; see IsZenkaku.
                If IsZenkaku(TextBox1.Text) = True Then  '全角文字
                    bytErr_no = 8  '入力コード内の全角は認めません
                    TextBox1.Focus()
                    Return False
                End If
                If TextBox1.Text = "" Then
                    bytErr_no = 9  '未入力の項目があります
                    TextBox1.Focus()
                    Return False
                End If
            Case 4  'Rｇｓの場合
                If Regex.IsMatch(TextBox2.Text, "^[0-9.]+$") = False Then
                    bytErr_no = 7  '半角数字を入力してください
                    TextBox2.Focus()
                    Return False
                End If
                If IsZenkaku(TextBox2.Text) = True Then  '全角文字
                    bytErr_no = 8  '入力コード内の全角は認めません
                    TextBox2.Focus()
                    Return False
                End If
                If TextBox2.Text = "" Then
                    bytErr_no = 9  '未入力の項目があります
                    TextBox2.Focus()
                    Return False
                End If
        End Select

        'ｎｃ、ｎｍ
        If ComboBox2.SelectedIndex = -1 Then
            ' SelectedIndex -1 matched no case in the earlier Select on ComboBox2, so an empty
            ' choice is caught only here.
            bytErr_no = 1  '未入力の項目があります
            ComboBox2.Focus()
            Return False
        End If

        ' Every check passed, and bytErr_no still holds whatever value it had before this call.
        Return True
    End Function

    ''' <summary>
    ''' Enables only the text box that the chosen start point uses, clears the other box so it holds
    ''' no leftover text, and checks the matching radio button: index 0 to RadioButton9, 1 to 10, 2
    ''' to 11, 3 to 12 and 4 to 13.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case ComboBox1.SelectedIndex
            Case 0
                TextBox1.Enabled = True
                TextBox2.Enabled = False
                TextBox2.Text = ""
                RadioButton9.Checked = True
            Case 4
                TextBox1.Enabled = False
                TextBox1.Text = ""
                TextBox2.Enabled = True
                RadioButton13.Checked = True
            Case 1
                TextBox1.Enabled = False
                TextBox1.Text = ""
                TextBox2.Enabled = False
                TextBox2.Text = ""
                RadioButton10.Checked = True
            Case 2
                TextBox1.Enabled = False
                TextBox1.Text = ""
                TextBox2.Enabled = False
                TextBox2.Text = ""
                RadioButton11.Checked = True
            Case 3
                TextBox1.Enabled = False
                TextBox1.Text = ""
                TextBox2.Enabled = False
                TextBox2.Text = ""
                RadioButton12.Checked = True
        End Select

    End Sub

#Region "  入力チェック用関数 "
    ''' <summary>
    ''' Finds full-width text by comparing the string's character count with its Shift_JIS byte
    ''' count. For example, "A1" is 2 characters and 2 bytes, so the result is False. "１2" is 2
    ''' characters and 3 bytes, because the full-width digit takes 2 bytes, so the result is True.
    ''' Half-width katakana take 1 byte, so they count as not full-width.
    ''' </summary>
    Private Function IsZenkaku(ByVal Value As String) As Boolean
        'エンコード後の文字列のサイズ
        Dim cnt As Integer = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(Value)

        ' Len counts UTF-16 characters, so any character that encodes to 2 bytes makes the two
        ' counts differ.
        Return Not Len(Value) = cnt
    End Function
#End Region


    ''' <summary>
    ''' Ends the whole application whenever this form closes, whichever path closed it.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Application.Exit()
    End Sub
End Class

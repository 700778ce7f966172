''' <summary>
''' Edits one administrator's name and password for the slot chosen by the calling form's
''' AdminNameFlag (1 to 12), storing them in the shared CLS99999.grGeneral settings. Every edit to
''' the three text boxes re-enables CmdSave, and a successful save disables it again, so
''' CmdSave.Enabled doubles as the "unsaved changes" flag that the closing handler reads. Both
''' saving paths first run Fnc_textChack, which trims and validates the fields and writes the
''' trimmed values back. A non-empty password that differs from the stored value is replaced by its
''' MD5 hash before storing. On close, the stored name is copied into the matching TxtAdminNameN box
''' on the calling form, which Instance must have supplied beforehand.
''' </summary>
Public Class Digiv00901F
    ''' <summary>
    ''' Reference to the calling form; it supplies AdminNameFlag and receives the saved name. The
    ''' instance created here is replaced by Instance, so the caller must call Instance before the
    ''' form is used, or every read and write goes to this separate instance.
    ''' </summary>
    Public DigiV00900F As New DigiV00900F

#Region "管理者名　パスワード設定をしているフォームクロース"
    ''' <summary>
    ''' Decides whether closing may go ahead. A blank name closes without saving or updating the
    ''' caller. Unsaved edits bring up a prompt that can save, discard or cancel the close. A name
    ''' that is already saved is copied back to the caller's text box.
    ''' </summary>
    Private Sub Digiv00901F_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim StrErrCode As String = ""
        Try
            ' Trim makes a name of only spaces count as blank, so the form closes with no prompt
            ' and nothing stored or copied.
            If Trim(TxtAdminName.Text) <> "" Then
                ' CmdSave is enabled only when some text box changed after the last successful
                ' save (Txt_TextChanged sets it, CmdSave_Click clears it), so True means there are
                ' unsaved edits.
                If CmdSave.Enabled = True Then  '設定がされていない

                    ' The return value of FncReadErrMsg is handled as a MsgBoxResult: Yes saves,
                    ' Cancel keeps the form open, and every other answer falls through and lets
                    ' the close proceed without saving.
                    Select Case CLS99999.FncReadErrMsg("00001", StrErrCode)
                        ' Setting e.Cancel before leaving the handler is what keeps the form open,
                        ' so the user can go on editing.
                        Case MsgBoxResult.Cancel : e.Cancel = True : Exit Sub
                        Case MsgBoxResult.Yes
                            ' Validation here also trims the fields and writes them back, so the
                            ' name stored below is already trimmed, as in CmdSave_Click. A failed
                            ' check cancels the close and leaves the focus on the bad field.
                            If Fnc_textChack() = False Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            ' A mismatch shows message 00027 and cancels the close. Unlike
                            ' CmdSave_Click, it leaves both password boxes as they are.
                            If TxtPass1.Text <> TxtPass2.Text Then
                                CLS99999.FncReadErrMsg("00027", StrErrCode)
                                e.Cancel = True
                                Exit Sub
                            End If
                            ' Stores into the slot numbered by AdminNameFlag, using the same steps
                            ' as CmdSave_Click. A flag outside 1 to 12 matches no case, so nothing
                            ' is stored.
                            Select Case Me.DigiV00900F.AdminNameFlag
                                ' Example for slot 1: if the stored value is "xyz" and TxtPass1
                                ' holds "abc", the text differs and is not empty, so the MD5 hash
                                ' of "abc" is stored. If TxtPass1 still holds "xyz", the stored
                                ' value is kept unchanged, so re-saving an unchanged field does
                                ' not hash it a second time. An empty TxtPass1 is stored as empty.
                                Case 1
                                    '管理者名
                                    CLS99999.grGeneral.StrAdminName1 = TxtAdminName.Text
                                    'パスワード
                                    If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass1 And TxtPass1.Text <> "" Then
                                        'パスワードＭＤ５　格納
                                        CLS99999.grGeneral.StrAdminPass1 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                                    Else
                                        CLS99999.grGeneral.StrAdminPass1 = TxtPass1.Text
                                    End If

                                Case 2
                                    '管理者名
                                    CLS99999.grGeneral.StrAdminName2 = TxtAdminName.Text
                                    'パスワード
                                    If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass2 And TxtPass1.Text <> "" Then
                                        'パスワードＭＤ５　格納
                                        CLS99999.grGeneral.StrAdminPass2 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                                    Else
                                        CLS99999.grGeneral.StrAdminPass2 = TxtPass1.Text
                                    End If

                                Case 3
                                    '管理者名
                                    CLS99999.grGeneral.StrAdminName3 = TxtAdminName.Text
                                    'パスワード
                                    If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass3 And TxtPass1.Text <> "" Then
                                        'パスワードＭＤ５　格納
                                        CLS99999.grGeneral.StrAdminPass3 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                                    Else
                                        CLS99999.grGeneral.StrAdminPass3 = TxtPass1.Text
                                    End If

                                Case 4
                                    '管理者名
                                    CLS99999.grGeneral.StrAdminName4 = TxtAdminName.Text
                                    'パスワード
                                    If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass4 And TxtPass1.Text <> "" Then
                                        'パスワードＭＤ５　格納
                                        CLS99999.grGeneral.StrAdminPass4 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                                    Else
                                        CLS99999.grGeneral.StrAdminPass4 = TxtPass1.Text
                                    End If

                                Case 5
                                    '管理者名
                                    CLS99999.grGeneral.StrAdminName5 = TxtAdminName.Text
                                    'パスワード
                                    If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass5 And TxtPass1.Text <> "" Then
                                        'パスワードＭＤ５　格納
                                        CLS99999.grGeneral.StrAdminPass5 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                                    Else
                                        CLS99999.grGeneral.StrAdminPass5 = TxtPass1.Text
                                    End If

                                Case 6
                                    '管理者名
                                    CLS99999.grGeneral.StrAdminName6 = TxtAdminName.Text
                                    'パスワード
                                    If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass6 And TxtPass1.Text <> "" Then
                                        'パスワードＭＤ５　格納
                                        CLS99999.grGeneral.StrAdminPass6 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                                    Else
                                        CLS99999.grGeneral.StrAdminPass6 = TxtPass1.Text
                                    End If

                                Case 7
                                    '管理者名
                                    CLS99999.grGeneral.StrAdminName7 = TxtAdminName.Text
                                    'パスワード
                                    If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass7 And TxtPass1.Text <> "" Then
                                        'パスワードＭＤ５　格納
                                        CLS99999.grGeneral.StrAdminPass7 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                                    Else
                                        CLS99999.grGeneral.StrAdminPass7 = TxtPass1.Text
                                    End If

                                Case 8
                                    '管理者名
                                    CLS99999.grGeneral.StrAdminName8 = TxtAdminName.Text
                                    'パスワード
                                    If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass8 And TxtPass1.Text <> "" Then
                                        'パスワードＭＤ５　格納
                                        CLS99999.grGeneral.StrAdminPass8 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                                    Else
                                        CLS99999.grGeneral.StrAdminPass8 = TxtPass1.Text
                                    End If

                                Case 9
                                    '管理者名
                                    CLS99999.grGeneral.StrAdminName9 = TxtAdminName.Text
                                    'パスワード
                                    If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass9 And TxtPass1.Text <> "" Then
                                        'パスワードＭＤ５　格納
                                        CLS99999.grGeneral.StrAdminPass9 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                                    Else
                                        CLS99999.grGeneral.StrAdminPass9 = TxtPass1.Text
                                    End If

                                Case 10
                                    '管理者名
                                    CLS99999.grGeneral.StrAdminName10 = TxtAdminName.Text
                                    'パスワード
                                    If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass10 And TxtPass1.Text <> "" Then
                                        'パスワードＭＤ５　格納
                                        CLS99999.grGeneral.StrAdminPass10 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                                    Else
                                        CLS99999.grGeneral.StrAdminPass10 = TxtPass1.Text
                                    End If

                                Case 11
                                    '管理者名
                                    CLS99999.grGeneral.StrAdminName11 = TxtAdminName.Text
                                    'パスワード
                                    If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass11 And TxtPass1.Text <> "" Then
                                        'パスワードＭＤ５　格納
                                        CLS99999.grGeneral.StrAdminPass11 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                                    Else
                                        CLS99999.grGeneral.StrAdminPass11 = TxtPass1.Text
                                    End If

                                Case 12
                                    '管理者名
                                    CLS99999.grGeneral.StrAdminName12 = TxtAdminName.Text
                                    'パスワード
                                    If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass12 And TxtPass1.Text <> "" Then
                                        'パスワードＭＤ５　格納
                                        CLS99999.grGeneral.StrAdminPass12 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                                    Else
                                        CLS99999.grGeneral.StrAdminPass12 = TxtPass1.Text
                                    End If

                            End Select

                            ' After saving, pushes the stored name into the caller's matching text
                            ' box, so the caller shows exactly what was stored, trimmed text
                            ' included.
                            Select Case Me.DigiV00900F.AdminNameFlag
                                Case 1
                                    Me.DigiV00900F.TxtAdminName1.Text = CLS99999.grGeneral.StrAdminName1
                                Case 2
                                    Me.DigiV00900F.TxtAdminName2.Text = CLS99999.grGeneral.StrAdminName2
                                Case 3
                                    Me.DigiV00900F.TxtAdminName3.Text = CLS99999.grGeneral.StrAdminName3
                                Case 4
                                    Me.DigiV00900F.TxtAdminName4.Text = CLS99999.grGeneral.StrAdminName4
                                Case 5
                                    Me.DigiV00900F.TxtAdminName5.Text = CLS99999.grGeneral.StrAdminName5
                                Case 6
                                    Me.DigiV00900F.TxtAdminName6.Text = CLS99999.grGeneral.StrAdminName6
                                Case 7
                                    Me.DigiV00900F.TxtAdminName7.Text = CLS99999.grGeneral.StrAdminName7
                                Case 8
                                    Me.DigiV00900F.TxtAdminName8.Text = CLS99999.grGeneral.StrAdminName8
                                Case 9
                                    Me.DigiV00900F.TxtAdminName9.Text = CLS99999.grGeneral.StrAdminName9
                                Case 10
                                    Me.DigiV00900F.TxtAdminName10.Text = CLS99999.grGeneral.StrAdminName10
                                Case 11
                                    Me.DigiV00900F.TxtAdminName11.Text = CLS99999.grGeneral.StrAdminName11
                                Case 12
                                    Me.DigiV00900F.TxtAdminName12.Text = CLS99999.grGeneral.StrAdminName12
                            End Select
                        ' Retry, Abort, Ignore, No and any other result have empty cases: no save
                        ' and no name copy-back, and the close proceeds because e.Cancel stays
                        ' False.
                        Case MsgBoxResult.Retry
                        Case MsgBoxResult.Abort
                        Case MsgBoxResult.Ignore
                        Case MsgBoxResult.No
                        Case Else
                    End Select
                Else
                    ' No unsaved edits, so the name last stored for this slot is copied to the
                    ' caller. After a successful CmdSave_Click this is the saved value; if nothing
                    ' was ever saved it is whatever grGeneral already held.
                    Select Case Me.DigiV00900F.AdminNameFlag
                        Case 1
                            Me.DigiV00900F.TxtAdminName1.Text = CLS99999.grGeneral.StrAdminName1
                        Case 2
                            Me.DigiV00900F.TxtAdminName2.Text = CLS99999.grGeneral.StrAdminName2
                        Case 3
                            Me.DigiV00900F.TxtAdminName3.Text = CLS99999.grGeneral.StrAdminName3
                        Case 4
                            Me.DigiV00900F.TxtAdminName4.Text = CLS99999.grGeneral.StrAdminName4
                        Case 5
                            Me.DigiV00900F.TxtAdminName5.Text = CLS99999.grGeneral.StrAdminName5
                        Case 6
                            Me.DigiV00900F.TxtAdminName6.Text = CLS99999.grGeneral.StrAdminName6
                        Case 7
                            Me.DigiV00900F.TxtAdminName7.Text = CLS99999.grGeneral.StrAdminName7
                        Case 8
                            Me.DigiV00900F.TxtAdminName8.Text = CLS99999.grGeneral.StrAdminName8
                        Case 9
                            Me.DigiV00900F.TxtAdminName9.Text = CLS99999.grGeneral.StrAdminName9
                        Case 10
                            Me.DigiV00900F.TxtAdminName10.Text = CLS99999.grGeneral.StrAdminName10
                        Case 11
                            Me.DigiV00900F.TxtAdminName11.Text = CLS99999.grGeneral.StrAdminName11
                        Case 12
                            Me.DigiV00900F.TxtAdminName12.Text = CLS99999.grGeneral.StrAdminName12
                    End Select
                    ' Leaves the handler directly; the Catch below runs only if an exception is
                    ' raised above.
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' Any exception is passed to FncRebootErrMsg along with a label naming this handler,
            ' and e.Cancel is left as it was at that moment.
            CLS99999.FncRebootErrMsg("DigiV00901F.Digiv00901F_FormClosing", Err.Description, "")
        End Try
    End Sub
#End Region
#Region "管理者名　パスワード設定処理"
    ''' <summary>
    ''' Validates, then stores the name and password into the grGeneral slot chosen by AdminNameFlag
    ''' and marks the form as saved by disabling CmdSave. If the two password fields differ, they
    ''' are cleared and nothing is stored.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSave.Click
        Try
            ' Fnc_textChack shows its own message and moves the focus to the bad field, so the
            ' method only needs to stop here.
            If Fnc_textChack() = False Then
                Exit Sub
            End If
            ' Fnc_textChack already wrote the trimmed name back on success, so this second trim
            ' leaves the text unchanged.
            TxtAdminName.Text = TxtAdminName.Text.Trim
            Dim StrErrCode As String = ""
            ' Both fields were trimmed by Fnc_textChack, so "abc " and "abc" count as a match
            ' here.
            If TxtPass1.Text = TxtPass2.Text Then

                ' Each case fills only its own StrAdminNameN and StrAdminPassN pair. Hashing
                ' happens only when the text is non-empty and differs from what is already stored,
                ' so a field that still holds the stored value is not hashed a second time.
                Select Case Me.DigiV00900F.AdminNameFlag
                    Case 1
                        '管理者名
                        CLS99999.grGeneral.StrAdminName1 = TxtAdminName.Text
                        'パスワード
                        If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass1 And TxtPass1.Text <> "" Then
                            'パスワードＭＤ５　格納
                            CLS99999.grGeneral.StrAdminPass1 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                        Else
                            ' Reached when the password is empty or equal to the current stored
                            ' value; either way the stored value becomes exactly that text.
                            CLS99999.grGeneral.StrAdminPass1 = TxtPass1.Text
                        End If

                    Case 2
                        '管理者名
                        CLS99999.grGeneral.StrAdminName2 = TxtAdminName.Text
                        'パスワード
                        If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass2 And TxtPass1.Text <> "" Then
                            'パスワードＭＤ５　格納
                            CLS99999.grGeneral.StrAdminPass2 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                        Else
                            CLS99999.grGeneral.StrAdminPass2 = TxtPass1.Text
                        End If

                    Case 3
                        '管理者名
                        CLS99999.grGeneral.StrAdminName3 = TxtAdminName.Text
                        'パスワード
                        If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass3 And TxtPass1.Text <> "" Then
                            'パスワードＭＤ５　格納
                            CLS99999.grGeneral.StrAdminPass3 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                        Else
                            CLS99999.grGeneral.StrAdminPass3 = TxtPass1.Text
                        End If

                    Case 4
                        '管理者名
                        CLS99999.grGeneral.StrAdminName4 = TxtAdminName.Text
                        'パスワード
                        If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass4 And TxtPass1.Text <> "" Then
                            'パスワードＭＤ５　格納
                            CLS99999.grGeneral.StrAdminPass4 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                        Else
                            CLS99999.grGeneral.StrAdminPass4 = TxtPass1.Text
                        End If

                    Case 5
                        '管理者名
                        CLS99999.grGeneral.StrAdminName5 = TxtAdminName.Text
                        'パスワード
                        If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass5 And TxtPass1.Text <> "" Then
                            'パスワードＭＤ５　格納
                            CLS99999.grGeneral.StrAdminPass5 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                        Else
                            CLS99999.grGeneral.StrAdminPass5 = TxtPass1.Text
                        End If

                    Case 6
                        '管理者名
                        CLS99999.grGeneral.StrAdminName6 = TxtAdminName.Text
                        'パスワード
                        If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass6 And TxtPass1.Text <> "" Then
                            'パスワードＭＤ５　格納
                            CLS99999.grGeneral.StrAdminPass6 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                        Else
                            CLS99999.grGeneral.StrAdminPass6 = TxtPass1.Text
                        End If

                    Case 7
                        '管理者名
                        CLS99999.grGeneral.StrAdminName7 = TxtAdminName.Text
                        'パスワード
                        If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass7 And TxtPass1.Text <> "" Then
                            'パスワードＭＤ５　格納
                            CLS99999.grGeneral.StrAdminPass7 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                        Else
                            CLS99999.grGeneral.StrAdminPass7 = TxtPass1.Text
                        End If

                    Case 8
                        '管理者名
                        CLS99999.grGeneral.StrAdminName8 = TxtAdminName.Text
                        'パスワード
                        If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass8 And TxtPass1.Text <> "" Then
                            'パスワードＭＤ５　格納
                            CLS99999.grGeneral.StrAdminPass8 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                        Else
                            CLS99999.grGeneral.StrAdminPass8 = TxtPass1.Text
                        End If

                    Case 9
                        '管理者名
                        CLS99999.grGeneral.StrAdminName9 = TxtAdminName.Text
                        'パスワード
                        If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass9 And TxtPass1.Text <> "" Then
                            'パスワードＭＤ５　格納
                            CLS99999.grGeneral.StrAdminPass9 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                        Else
                            CLS99999.grGeneral.StrAdminPass9 = TxtPass1.Text
                        End If

                    Case 10
                        '管理者名
                        CLS99999.grGeneral.StrAdminName10 = TxtAdminName.Text
                        'パスワード
                        If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass10 And TxtPass1.Text <> "" Then
                            'パスワードＭＤ５　格納
                            CLS99999.grGeneral.StrAdminPass10 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                        Else
                            CLS99999.grGeneral.StrAdminPass10 = TxtPass1.Text
                        End If

                    Case 11
                        '管理者名
                        CLS99999.grGeneral.StrAdminName11 = TxtAdminName.Text
                        'パスワード
                        If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass11 And TxtPass1.Text <> "" Then
                            'パスワードＭＤ５　格納
                            CLS99999.grGeneral.StrAdminPass11 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                        Else
                            CLS99999.grGeneral.StrAdminPass11 = TxtPass1.Text
                        End If

                    Case 12
                        '管理者名
                        CLS99999.grGeneral.StrAdminName12 = TxtAdminName.Text
                        'パスワード
                        If TxtPass1.Text <> CLS99999.grGeneral.StrAdminPass12 And TxtPass1.Text <> "" Then
                            'パスワードＭＤ５　格納
                            CLS99999.grGeneral.StrAdminPass12 = CLS99999.FncGetMd5Hash(TxtPass1.Text)
                        Else
                            CLS99999.grGeneral.StrAdminPass12 = TxtPass1.Text
                        End If

                End Select
                ' Disabling the button comes last, after every text write-back in this method, so
                ' the form counts as saved from here on; the closing handler then skips its prompt
                ' and only copies the name to the caller. This runs even when AdminNameFlag
                ' matched no case.
                CmdSave.Enabled = False

            Else
                ' Message 00027 is the same code the closing handler uses for a password mismatch;
                ' the result is not used here.
                Call CLS99999.FncReadErrMsg("00027", StrErrCode)
                ' Clearing both boxes raises TextChanged, which leaves CmdSave enabled, so the
                ' edits still count as unsaved.
                TxtPass1.Text = ""
                TxtPass2.Text = ""
                TxtPass1.Focus()
            End If

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00901F.CmdSave_Click", Err.Description, "")
        End Try

    End Sub
#End Region
#Region "フォームクロース"
    Private Sub CmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdEnd.Click
        Try
            Using frm As New Digiv00901F  '次のフォーム
                frm.Close()
            End Using
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00901F.CmdEnd_Click", Err.Description, "")
        End Try
    End Sub
#End Region
#Region "テキストチェンジ　設定が保存されていない場合に設定ボタンを表示する"
    ''' <summary>
    ''' Shared by all three text boxes: any change, even one made in code such as Fnc_textChack
    ''' writing back trimmed text, re-enables CmdSave and so marks the form as unsaved.
    ''' </summary>
    Private Sub Txt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtAdminName.TextChanged, TxtPass1.TextChanged, TxtPass2.TextChanged
        CmdSave.Enabled = True
    End Sub
#End Region
#Region "テキストゴットフォーカス 入力文字数を確認 フォーカスが当たったら日本語入力をオンにする"
    ''' <summary>
    ''' Shared GotFocus handler for the three text boxes. Sender is typed Object, so Text,
    ''' SelectAll, name and ImeMode are resolved by late binding at run time.
    ''' </summary>
    Private Sub Meisai_GotFocus(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles TxtAdminName.GotFocus, TxtPass1.GotFocus, TxtPass2.GotFocus
        Try
            ' Selects all existing text so that typing replaces it; SelectAll is skipped when the
            ' box is blank or holds only spaces.
            If sender.Text.Trim <> "" Then
                sender.SelectAll()
            End If

            ' The IME is turned on only for the name box, matched by control name; both password
            ' boxes switch it off, so they take direct keyboard input.
            If sender.name = "TxtAdminName" Then
                sender.ImeMode = ImeMode.On
            Else
                sender.ImeMode = ImeMode.Off
            End If
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00901F.Meisai_GotFocus", Err.Description, "")
        End Try
    End Sub
#End Region

#Region "呼出元フォームの変数をインスタンス化"
    ''' <summary>
    ''' Receives the calling form so that AdminNameFlag and the TxtAdminNameN boxes refer to it.
    ''' This must run before the form is shown, because the field otherwise points to the instance
    ''' created at construction.
    ''' </summary>
    Public Sub Instance(ByVal frm As DigiV00900F)
        Try
            ' This is a plain assignment; exceptions from any of these handlers still go to
            ' FncRebootErrMsg.
            Me.DigiV00900F = frm
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00901F.Instance", Err.Description, "")
        End Try
    End Sub
#End Region

#Region "テキスト入力チェック"
    ''' <summary>
    ''' Checks the name and both password fields in order and stops at the first failure, showing
    ''' its message and focusing that field. It returns True only when all three pass, and each
    ''' field that passes is replaced by its trimmed text.
    ''' </summary>
    Private Function Fnc_textChack() As Boolean
        ' Assigning the function name sets the default result to False, so an early Exit Function
        ' or a caught exception both report failure.
        Fnc_textChack = False
        Dim intErrNumber As Integer = 0
        Dim StrTxtVal As String = ""
        Dim StrGetErr As String = ""
        Dim StrGetErrCode As String = ""
        Dim intCnt As Integer = 0
        Try
            ' Fixed order: name, then password, then confirmation. A failure in an earlier field
            ' stops the loop before later fields are checked or trimmed.
            For intCnt = 1 To 3
                Select Case intCnt
                    Case 1                      '管理者名
                        StrTxtVal = TxtAdminName.Text.Trim
                        ' The name is checked with different flag arguments from the two password
                        ' fields below; all three use the same 32 argument.
                        intErrNumber = CLS99999.FncTextChk(StrTxtVal, False, 32, 0, StrGetErr)
                    Case 2
                        StrTxtVal = TxtPass1.Text.Trim
                        ' Both password boxes use identical arguments, so they are held to the
                        ' same rules.
                        intErrNumber = CLS99999.FncTextChk(StrTxtVal, True, 32, 1, StrGetErr)
                    Case 3
                        StrTxtVal = TxtPass2.Text.Trim
                        intErrNumber = CLS99999.FncTextChk(StrTxtVal, True, 32, 1, StrGetErr)
                End Select
                ' Zero means the field passed. Any other value shows a message and ends the check.
                If intErrNumber <> 0 Then
                    Select Case intErrNumber
                        ' Maps the result codes -1 to -4 to message codes. Another nonzero result
                        ' matches no case, so StrGetErrCode keeps its initial value.
                        Case -1 : StrGetErrCode = "00009"
                        Case -2 : StrGetErrCode = "00012"
                        Case -3 : StrGetErrCode = "00004"
                        Case -4 : StrGetErrCode = "00020"
                    End Select
                    ' StrGetErr, filled by FncTextChk, is passed along with the code; the return
                    ' value is ignored here, unlike in the closing handler.
                    CLS99999.FncReadErrMsg(StrGetErrCode, StrGetErr)
                    ' Moves the focus to the field that failed, so the user lands on it when the
                    ' message closes.
                    Select Case intCnt
                        Case 1
                            TxtAdminName.Focus()
                        Case 2
                            TxtPass1.Focus()
                        Case 3
                            TxtPass2.Focus()
                    End Select
                    ' Leaves with the False set at the start. Fields checked before this one have
                    ' already been replaced by their trimmed text.
                    Exit Function
                Else
                    ' Writing the trimmed value back raises TextChanged and so may re-enable
                    ' CmdSave. CmdSave_Click disables it only after this method returns.
                    Select Case intCnt
                        Case 1
                            TxtAdminName.Text = StrTxtVal
                        Case 2
                            TxtPass1.Text = StrTxtVal
                        Case 3
                            TxtPass2.Text = StrTxtVal
                    End Select
                End If
            Next

            ' Reached only when all three checks return 0.
            Fnc_textChack = True

        Catch ex As Exception
            ' The exception is passed on with this method's label, and the result stays False, so
            ' callers treat it as a failed check.
            CLS99999.FncRebootErrMsg("DigiV00901F.Fnc_textChack", Err.Description, "")
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Passes the whole form to FncFormCtlMuteSet, then redraws the three labels and two buttons in
    ''' bold.
    ''' </summary>
    Private Sub Digiv00901F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim StrErrCode As String = ""
        ' Runs before the font changes, so the bold styling below is applied last.
        CLS99999.FncFormCtlMuteSet(Me, StrErrCode)
        ' Each control gets a new Font with its current name and size and Bold style.
        LblAdminName.Font = New System.Drawing.Font(LblAdminName.Font.Name, LblAdminName.Font.Size, System.Drawing.FontStyle.Bold)
        LblPass1.Font = New System.Drawing.Font(LblPass1.Font.Name, LblPass1.Font.Size, System.Drawing.FontStyle.Bold)
        LblPass2.Font = New System.Drawing.Font(LblPass2.Font.Name, LblPass2.Font.Size, System.Drawing.FontStyle.Bold)
        CmdSave.Font = New System.Drawing.Font(CmdSave.Font.Name, CmdSave.Font.Size, System.Drawing.FontStyle.Bold)
        CmdEnd.Font = New System.Drawing.Font(CmdEnd.Font.Name, CmdEnd.Font.Size, System.Drawing.FontStyle.Bold)
    End Sub
End Class

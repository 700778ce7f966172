''' <summary>
''' Lets an administrator change the name and password of one of twelve admin slots held in
''' CLS99999.grGeneral, with the slot chosen by the parent form's AdminPassFlag. The parent form is
''' handed in through Instance before the form loads, and Load copies that slot's name from the
''' parent into TxtAdminName. Saving, either by the button or by answering Yes when closing with
''' unsaved edits, runs Fnc_textChack, then FunCheckOldPassWord against the stored value, then
''' FunWriteChange. FunWriteChange stores the name and the FncGetMd5Hash value of the new password,
''' then disables CmdSave. ClickFlag records a successful write, so FormClosing copies the stored
''' name back to the parent's matching text box and enables the parent's save button.
''' </summary>
Public Class Digiv00902F
    ''' <summary>
    ''' Parent form whose AdminPassFlag picks the slot (1 to 12) and whose TxtAdminName1 to
    ''' TxtAdminName12 boxes are read on load and written on close. It starts as a fresh instance
    ''' and is replaced by Instance, which must run before Load so the values come from the calling
    ''' form.
    ''' </summary>
    Public DigiV00900F As New DigiV00900F
    ''' <summary>
    ''' Set to 1 only after FunWriteChange succeeds, and to 0 on load or when the old password is
    ''' rejected. FormClosing reads it to decide whether to copy the new name back to the parent
    ''' form.
    ''' </summary>
    Public ClickFlag As Integer

    ''' <summary>
    ''' Lets Txt_TextChanged ignore the first change to TxtAdminName, which is the one Load causes
    ''' when it copies the name in, so opening the form does not enable CmdSave.
    ''' </summary>
    Dim EnabledFlag As Boolean
#Region "イベント部"
    '************************************************************************************************
    '*　機能：　パスワード変更の処理を行う
    '*
    '*　戻値：  無し
    '*
    '*　備考：  
    '************************************************************************************************
    Private Sub Digiv00902F_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Holds the return value of FncReadErrMsg for message 00001, which is read as a Yes, No or
        ' Cancel answer.
        Dim intMsgRet As Integer
        Dim Mess As String = ""

        Try
            ' The unsaved-changes question comes up only when a name is present and CmdSave is
            ' enabled. After a successful save FunWriteChange has disabled CmdSave, so the form
            ' then closes without asking.
            If Trim(TxtAdminName.Text) <> "" Then
                If CmdSave.Enabled = True Then
                    intMsgRet = CLS99999.FncReadErrMsg("00001", Mess)
                    ' No closes without saving and Cancel keeps the form open. Yes runs the same
                    ' validate, check and write sequence as CmdSave_Click and cancels the close at
                    ' whichever step fails.
                    Select Case intMsgRet
                        Case vbNo
                        Case vbCancel
                            e.Cancel = True
                        Case vbYes
                            'パスワードのチェック
                            If Fnc_textChack() = False Then
                                ' Fnc_textChack has already called FncReadErrMsg and focused the
                                ' failing field, so only the close is cancelled here.
                                e.Cancel = True
                            Else
                                If FunCheckOldPassWord() = True Then
                                    '更新処理
                                    If FunWriteChange() = True Then
                                        ' Marks success so the block after this Select copies the
                                        ' new name back to the parent.
                                        ClickFlag = 1
                                    Else
                                        ' FunWriteChange returns False when the two new passwords
                                        ' differ, after clearing them, so the form stays open for
                                        ' another try.
                                        e.Cancel = True
                                    End If
                                Else
                                    ' The old password was rejected. The three password boxes are
                                    ' cleared and focus returns to the old password, as in
                                    ' CmdSave_Click. ClickFlag is reset, so an earlier successful
                                    ' save in this session is not copied to the parent.
                                    Call CLS99999.FncReadErrMsg("00011", Mess)
                                    TxtOldPass.Text = ""
                                    TxtNewPass1.Text = ""
                                    TxtNewPass2.Text = ""
                                    TxtOldPass.Focus()
                                    ClickFlag = 0
                                    e.Cancel = True
                                End If
                            End If
                        Case Else
                    End Select
                End If
            End If

            ' Runs even when the close was cancelled above. ClickFlag is 1 only if a write
            ' succeeded, either in this handler or earlier through CmdSave_Click.
            If ClickFlag = 1 Then
                ''V01.20 ADD START
                With DigiV00900F
                    ' Copies the just-stored name for the slot into the matching parent box; for
                    ' example, AdminPassFlag 5 updates TxtAdminName5 from StrAdminName5. A flag
                    ' outside 1 to 12 updates no box, but the parent's save button is still
                    ' enabled.
                    Select Case .AdminPassFlag
                        Case 1
                            .TxtAdminName1.Text = CLS99999.grGeneral.StrAdminName1
                        Case 2
                            .TxtAdminName2.Text = CLS99999.grGeneral.StrAdminName2
                        Case 3
                            .TxtAdminName3.Text = CLS99999.grGeneral.StrAdminName3
                        Case 4
                            .TxtAdminName4.Text = CLS99999.grGeneral.StrAdminName4
                        Case 5
                            .TxtAdminName5.Text = CLS99999.grGeneral.StrAdminName5
                        Case 6
                            .TxtAdminName6.Text = CLS99999.grGeneral.StrAdminName6
                        Case 7
                            .TxtAdminName7.Text = CLS99999.grGeneral.StrAdminName7
                        Case 8
                            .TxtAdminName8.Text = CLS99999.grGeneral.StrAdminName8
                        Case 9
                            .TxtAdminName9.Text = CLS99999.grGeneral.StrAdminName9
                        Case 10
                            .TxtAdminName10.Text = CLS99999.grGeneral.StrAdminName10
                        Case 11
                            .TxtAdminName11.Text = CLS99999.grGeneral.StrAdminName11
                        Case 12
                            .TxtAdminName12.Text = CLS99999.grGeneral.StrAdminName12
                    End Select
                    .CmdSave.Enabled = True
                End With
                ''V01.20 ADD END
            Else
                ' With no successful write, the parent's save button is left in the state it
                ' already had.
                If DigiV00900F.CmdSave.Enabled = True Then
                Else
                    DigiV00900F.CmdSave.Enabled = False
                End If
            End If
        Catch ex As Exception

            ' Any exception is passed to CLS99999.FncRebootErrMsg with this method's name and the
            ' error description, and the close is not cancelled by it.
            CLS99999.FncRebootErrMsg("DigiV00902F.Digiv00902F_FormClosing", Err.Description, "")

        End Try
    End Sub


    '************************************************************************************************
    '*　機能：　パスワード変更の初期設定
    '*
    '*　戻値：  無し
    '*
    '*　備考：  
    '************************************************************************************************
    Private Sub Digiv00902F_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Mess As String = ""

        Call CLS99999.FncFormCtlMuteSet(Me, Mess)

        ' The three password labels take the name and size of their text box's font, while the
        ' admin-name label and both buttons keep their own; all are rebuilt in bold.
        Me.LblAdminName.Font = New Font(Me.LblAdminName.Font.Name, Me.LblAdminName.Font.Size, System.Drawing.FontStyle.Bold)
        Me.LbloldPass.Font = New Font(Me.TxtOldPass.Font.Name, Me.TxtOldPass.Font.Size, System.Drawing.FontStyle.Bold)
        Me.LblNewPass1.Font = New Font(Me.TxtNewPass1.Font.Name, Me.TxtNewPass1.Font.Size, System.Drawing.FontStyle.Bold)
        Me.LblNewPass2.Font = New Font(Me.TxtNewPass2.Font.Name, Me.TxtNewPass2.Font.Size, System.Drawing.FontStyle.Bold)
        Me.CmdSave.Font = New Font(Me.CmdSave.Font.Name, Me.CmdSave.Font.Size, System.Drawing.FontStyle.Bold)
        Me.CmdEnd.Font = New Font(Me.CmdEnd.Font.Name, Me.CmdEnd.Font.Size, System.Drawing.FontStyle.Bold)

        ' Both flags are reset before the name is copied in, because setting TxtAdminName.Text
        ' raises TextChanged, which must see EnabledFlag as False to leave CmdSave alone.
        ClickFlag = 0
        EnabledFlag = False
        With DigiV00900F

            ' Shows the current name of the slot chosen by the parent; for example, AdminPassFlag
            ' 3 copies TxtAdminName3. Any other value leaves TxtAdminName as it was.
            Select Case .AdminPassFlag
                Case 1
                    TxtAdminName.Text = .TxtAdminName1.Text
                Case 2
                    TxtAdminName.Text = .TxtAdminName2.Text
                Case 3
                    TxtAdminName.Text = .TxtAdminName3.Text
                Case 4
                    TxtAdminName.Text = .TxtAdminName4.Text
                Case 5
                    TxtAdminName.Text = .TxtAdminName5.Text
                Case 6
                    TxtAdminName.Text = .TxtAdminName6.Text
                Case 7
                    TxtAdminName.Text = .TxtAdminName7.Text
                Case 8
                    TxtAdminName.Text = .TxtAdminName8.Text
                Case 9
                    TxtAdminName.Text = .TxtAdminName9.Text
                Case 10
                    TxtAdminName.Text = .TxtAdminName10.Text
                Case 11
                    TxtAdminName.Text = .TxtAdminName11.Text
                Case 12
                    TxtAdminName.Text = .TxtAdminName12.Text
            End Select
        End With
    End Sub

    '************************************************************************************************
    '*　機能：　利用者ソフトの終了処理。
    '*
    '*　戻値：  無し
    '*
    '*　備考：  
    '************************************************************************************************
    Private Sub CmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEnd.Click
        Try
            Using frm As New Digiv00902F
                frm.Close()
            End Using
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00902F.CmdEnd_Click", Err.Description, "")
        End Try
    End Sub


    '************************************************************************************************
    '*　機能：　パスワード変更の処理を行う
    '*
    '*　戻値：  無し
    '*
    '*　備考：
    '************************************************************************************************
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        Dim Message As String = ""
        Try

            ' Validation stops at the first invalid field, which has already been reported and
            ' focused.
            If Me.Fnc_textChack() = False Then
                Exit Sub
            End If
            ' Keeps surrounding spaces out of the stored name, since FunWriteChange copies this
            ' text into grGeneral as it is.
            Me.TxtAdminName.Text = Me.TxtAdminName.Text.Trim

            '更新処理
            If FunCheckOldPassWord() = True Then
                If Me.FunWriteChange() = True Then
                    ' FunWriteChange has disabled CmdSave, so a later close skips the
                    ' unsaved-changes question and, seeing ClickFlag 1, copies the name to the
                    ' parent.
                    ClickFlag = 1
                End If
            Else
                ' Clearing the password boxes raises Txt_TextChanged for each box that held text,
                ' which re-enables CmdSave. ClickFlag 0 also cancels the effect of any earlier
                ' successful save when the form closes.
                Call CLS99999.FncReadErrMsg("00011", Message)
                TxtOldPass.Text = ""
                TxtNewPass1.Text = ""
                TxtNewPass2.Text = ""
                TxtOldPass.Focus()
                ClickFlag = 0
            End If
        Catch ex As Exception
            ' Exceptions from the checks or the write end here, and ClickFlag keeps whatever value
            ' it had.
            CLS99999.FncRebootErrMsg("DigiV00902F.CmdSave_Click", Err.Description, "")
        End Try

    End Sub

    '************************************************************************************************
    '*　機能：　各コントロールがフォーカスを得たときの処理を行う
    '*　　　　　（テキストボックス内をドラッグして選択する）
    '*
    '*　戻値：  無し
    '*
    '*　備考：
    '************************************************************************************************
    Private Sub Meisai_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOldPass.GotFocus, TxtNewPass1.GotFocus, TxtNewPass2.GotFocus, TxtAdminName.GotFocus
        Try
            ' sender is used late-bound, so every control wired to this handler needs Text,
            ' SelectAll, Name and ImeMode members, as the four text boxes have. Existing text is
            ' selected so that typing replaces it.
            If sender.Text.Trim <> "" Then
                sender.SelectAll()
            End If
            ' The name box turns the IME on so that names in other scripts can be typed, and the
            ' password boxes turn it off so keystrokes go straight in as typed.
            Select Case sender.name
                Case "TxtAdminName"
                    sender.ImeMode = ImeMode.On
                Case Else
                    sender.ImeMode = ImeMode.Off
            End Select
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00902F.Meisai_GotFocus", Err.Description, "")
        End Try
    End Sub

    'V0.50 2011.09.08 ADD START
    '************************************************************************************************
    '*　機能：　メニュー保存ボタンの属性を設定する
    '*
    '*　戻値：  無し
    '*
    '*　備考：  
    '************************************************************************************************
    Private Sub Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOldPass.TextChanged, TxtNewPass1.TextChanged, TxtNewPass2.TextChanged, TxtAdminName.TextChanged

        ' The first TxtAdminName change after Load is the copy from the parent and only sets
        ' EnabledFlag. Every later name change, and any change in a password box, enables CmdSave.
        ' For example, Load sets the name and save stays disabled; the user then types one letter
        ' and save is enabled.
        If sender.name = "TxtAdminName" Then
            If EnabledFlag = True Then
                CmdSave.Enabled = True
            End If
            EnabledFlag = True
        Else
            CmdSave.Enabled = True
        End If

    End Sub

    '************************************************************************************************
    '*　機能：　パスワードの変更
    '*
    '*　戻値：  True = 変更できた False = 変更できなかった
    '*
    '*　備考：  
    '************************************************************************************************
    Private Function FunWriteChange() As Boolean
        Dim Message As String = ""

        Try

            ' Starts as False, so a mismatch or an exception before the end returns False.
            FunWriteChange = False

            ' The two new-password boxes must match exactly; the caller has already checked the
            ' old password.
            If TxtNewPass1.Text = TxtNewPass2.Text Then

                With DigiV00900F
                    ' Writes the name and password for the parent's slot. Callers reach this only
                    ' after FunCheckOldPassWord returned True, which needs AdminPassFlag to be 1
                    ' to 12, so some case always matches here.
                    Select Case .AdminPassFlag
                        Case 1
                            CLS99999.grGeneral.StrAdminName1 = TxtAdminName.Text
                            ' A non-empty new password that differs from the stored string is
                            ' stored as its FncGetMd5Hash value; for example, new "abc" is stored
                            ' as FncGetMd5Hash("abc"). An empty new password stores an empty
                            ' string, and FunCheckOldPassWord then compares the next old password
                            ' as plain text. New text equal to the stored string is written back
                            ' unchanged. Slots 2 to 12 below follow the same rule on their own
                            ' fields.
                            If TxtNewPass1.Text <> CLS99999.grGeneral.StrAdminPass1 And TxtNewPass1.Text <> "" Then
                                CLS99999.grGeneral.StrAdminPass1 = CLS99999.FncGetMd5Hash(TxtNewPass1.Text)
                            Else
                                CLS99999.grGeneral.StrAdminPass1 = TxtNewPass1.Text
                            End If
                        Case 2
                            CLS99999.grGeneral.StrAdminName2 = TxtAdminName.Text
                            If TxtNewPass1.Text <> CLS99999.grGeneral.StrAdminPass2 And TxtNewPass1.Text <> "" Then
                                CLS99999.grGeneral.StrAdminPass2 = CLS99999.FncGetMd5Hash(TxtNewPass1.Text)
                            Else
                                CLS99999.grGeneral.StrAdminPass2 = TxtNewPass1.Text
                            End If
                        Case 3
                            CLS99999.grGeneral.StrAdminName3 = TxtAdminName.Text
                            If TxtNewPass1.Text <> CLS99999.grGeneral.StrAdminPass3 And TxtNewPass1.Text <> "" Then
                                CLS99999.grGeneral.StrAdminPass3 = CLS99999.FncGetMd5Hash(TxtNewPass1.Text)
                            Else
                                CLS99999.grGeneral.StrAdminPass3 = TxtNewPass1.Text
                            End If
                        Case 4
                            CLS99999.grGeneral.StrAdminName4 = TxtAdminName.Text
                            If TxtNewPass1.Text <> CLS99999.grGeneral.StrAdminPass4 And TxtNewPass1.Text <> "" Then
                                CLS99999.grGeneral.StrAdminPass4 = CLS99999.FncGetMd5Hash(TxtNewPass1.Text)
                            Else
                                CLS99999.grGeneral.StrAdminPass4 = TxtNewPass1.Text
                            End If
                        Case 5
                            CLS99999.grGeneral.StrAdminName5 = TxtAdminName.Text
                            If TxtNewPass1.Text <> CLS99999.grGeneral.StrAdminPass5 And TxtNewPass1.Text <> "" Then
                                CLS99999.grGeneral.StrAdminPass5 = CLS99999.FncGetMd5Hash(TxtNewPass1.Text)
                            Else
                                CLS99999.grGeneral.StrAdminPass5 = TxtNewPass1.Text
                            End If
                        Case 6
                            CLS99999.grGeneral.StrAdminName6 = TxtAdminName.Text
                            If TxtNewPass1.Text <> CLS99999.grGeneral.StrAdminPass6 And TxtNewPass1.Text <> "" Then
                                CLS99999.grGeneral.StrAdminPass6 = CLS99999.FncGetMd5Hash(TxtNewPass1.Text)
                            Else
                                CLS99999.grGeneral.StrAdminPass6 = TxtNewPass1.Text
                            End If
                        Case 7
                            CLS99999.grGeneral.StrAdminName7 = TxtAdminName.Text
                            If TxtNewPass1.Text <> CLS99999.grGeneral.StrAdminPass7 And TxtNewPass1.Text <> "" Then
                                CLS99999.grGeneral.StrAdminPass7 = CLS99999.FncGetMd5Hash(TxtNewPass1.Text)
                            Else
                                CLS99999.grGeneral.StrAdminPass7 = TxtNewPass1.Text
                            End If
                        Case 8
                            CLS99999.grGeneral.StrAdminName8 = TxtAdminName.Text
                            If TxtNewPass1.Text <> CLS99999.grGeneral.StrAdminPass8 And TxtNewPass1.Text <> "" Then
                                CLS99999.grGeneral.StrAdminPass8 = CLS99999.FncGetMd5Hash(TxtNewPass1.Text)
                            Else
                                CLS99999.grGeneral.StrAdminPass8 = TxtNewPass1.Text
                            End If
                        Case 9
                            CLS99999.grGeneral.StrAdminName9 = TxtAdminName.Text
                            If TxtNewPass1.Text <> CLS99999.grGeneral.StrAdminPass9 And TxtNewPass1.Text <> "" Then
                                CLS99999.grGeneral.StrAdminPass9 = CLS99999.FncGetMd5Hash(TxtNewPass1.Text)
                            Else
                                CLS99999.grGeneral.StrAdminPass9 = TxtNewPass1.Text
                            End If
                        Case 10
                            CLS99999.grGeneral.StrAdminName10 = TxtAdminName.Text
                            If TxtNewPass1.Text <> CLS99999.grGeneral.StrAdminPass10 And TxtNewPass1.Text <> "" Then
                                CLS99999.grGeneral.StrAdminPass10 = CLS99999.FncGetMd5Hash(TxtNewPass1.Text)
                            Else
                                CLS99999.grGeneral.StrAdminPass10 = TxtNewPass1.Text
                            End If
                        Case 11
                            CLS99999.grGeneral.StrAdminName11 = TxtAdminName.Text
                            If TxtNewPass1.Text <> CLS99999.grGeneral.StrAdminPass11 And TxtNewPass1.Text <> "" Then
                                CLS99999.grGeneral.StrAdminPass11 = CLS99999.FncGetMd5Hash(TxtNewPass1.Text)
                            Else
                                CLS99999.grGeneral.StrAdminPass11 = TxtNewPass1.Text
                            End If
                        Case 12
                            CLS99999.grGeneral.StrAdminName12 = TxtAdminName.Text
                            If TxtNewPass1.Text <> CLS99999.grGeneral.StrAdminPass12 And TxtNewPass1.Text <> "" Then
                                CLS99999.grGeneral.StrAdminPass12 = CLS99999.FncGetMd5Hash(TxtNewPass1.Text)
                            Else
                                CLS99999.grGeneral.StrAdminPass12 = TxtNewPass1.Text
                            End If
                    End Select
                    ' Disabling save marks the changes as written, because FormClosing checks
                    ' CmdSave.Enabled to decide whether to ask about unsaved edits.
                    CmdSave.Enabled = False
                    FunWriteChange = True

                End With

            Else
                ' On a mismatch only the two new-password boxes are cleared and the first is
                ' focused; the old password stays typed so the user can retry at once.
                Call CLS99999.FncReadErrMsg("00027", Message)
                TxtNewPass1.Text = ""
                TxtNewPass2.Text = ""
                TxtNewPass1.Focus()
                FunWriteChange = False
                Exit Function
            End If

        Catch ex As Exception
            ' An exception after a partial write leaves grGeneral changed but returns False.
            CLS99999.FncRebootErrMsg("DigiV00902F.FunWriteChange", Err.Description, "")
        End Try
    End Function

    '************************************************************************************************
    '*　機能：　現在のパスワードの確認
    '*
    '*　戻値：  True = パスワードがあっている False = 合っていない
    '*
    '*　備考：  
    '************************************************************************************************
    Private Function FunCheckOldPassWord() As Boolean

        Try

            ' Default result: an exception or a flag outside 1 to 12 yields False, which both
            ' callers treat as a wrong old password.
            FunCheckOldPassWord = False

            With DigiV00900F
                Select Case .AdminPassFlag
                    Case 1
                        ' An empty stored value is compared with the typed text directly, so only
                        ' an empty entry matches. Otherwise the stored value is compared with
                        ' FncGetMd5Hash of the typed text; for example, a stored
                        ' FncGetMd5Hash("abc") matches when "abc" is typed. Slots 2 to 12 repeat
                        ' this rule on their own fields.
                        If CLS99999.grGeneral.StrAdminPass1 = "" Then
                            If CLS99999.grGeneral.StrAdminPass1 = TxtOldPass.Text Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        Else
                            If CLS99999.grGeneral.StrAdminPass1 = CLS99999.FncGetMd5Hash(TxtOldPass.Text) Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        End If

                    Case 2
                        If CLS99999.grGeneral.StrAdminPass2 = "" Then
                            If CLS99999.grGeneral.StrAdminPass2 = TxtOldPass.Text Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        Else
                            If CLS99999.grGeneral.StrAdminPass2 = CLS99999.FncGetMd5Hash(TxtOldPass.Text) Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        End If
                    Case 3
                        If CLS99999.grGeneral.StrAdminPass3 = "" Then
                            If CLS99999.grGeneral.StrAdminPass3 = TxtOldPass.Text Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        Else
                            If CLS99999.grGeneral.StrAdminPass3 = CLS99999.FncGetMd5Hash(TxtOldPass.Text) Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        End If
                    Case 4
                        If CLS99999.grGeneral.StrAdminPass4 = "" Then
                            If CLS99999.grGeneral.StrAdminPass4 = TxtOldPass.Text Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        Else
                            If CLS99999.grGeneral.StrAdminPass4 = CLS99999.FncGetMd5Hash(TxtOldPass.Text) Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        End If
                    Case 5
                        If CLS99999.grGeneral.StrAdminPass5 = "" Then
                            If CLS99999.grGeneral.StrAdminPass5 = TxtOldPass.Text Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        Else
                            If CLS99999.grGeneral.StrAdminPass5 = CLS99999.FncGetMd5Hash(TxtOldPass.Text) Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        End If
                    Case 6
                        If CLS99999.grGeneral.StrAdminPass6 = "" Then
                            If CLS99999.grGeneral.StrAdminPass6 = TxtOldPass.Text Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        Else
                            If CLS99999.grGeneral.StrAdminPass6 = CLS99999.FncGetMd5Hash(TxtOldPass.Text) Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        End If
                    Case 7
                        If CLS99999.grGeneral.StrAdminPass7 = "" Then
                            If CLS99999.grGeneral.StrAdminPass7 = TxtOldPass.Text Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        Else
                            If CLS99999.grGeneral.StrAdminPass7 = CLS99999.FncGetMd5Hash(TxtOldPass.Text) Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        End If
                    Case 8
                        If CLS99999.grGeneral.StrAdminPass8 = "" Then
                            If CLS99999.grGeneral.StrAdminPass8 = TxtOldPass.Text Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        Else
                            If CLS99999.grGeneral.StrAdminPass8 = CLS99999.FncGetMd5Hash(TxtOldPass.Text) Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        End If
                    Case 9
                        If CLS99999.grGeneral.StrAdminPass9 = "" Then
                            If CLS99999.grGeneral.StrAdminPass9 = TxtOldPass.Text Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        Else
                            If CLS99999.grGeneral.StrAdminPass9 = CLS99999.FncGetMd5Hash(TxtOldPass.Text) Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        End If
                    Case 10
                        If CLS99999.grGeneral.StrAdminPass10 = "" Then
                            If CLS99999.grGeneral.StrAdminPass10 = TxtOldPass.Text Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        Else
                            If CLS99999.grGeneral.StrAdminPass10 = CLS99999.FncGetMd5Hash(TxtOldPass.Text) Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        End If
                    Case 11
                        If CLS99999.grGeneral.StrAdminPass11 = "" Then
                            If CLS99999.grGeneral.StrAdminPass11 = TxtOldPass.Text Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        Else
                            If CLS99999.grGeneral.StrAdminPass11 = CLS99999.FncGetMd5Hash(TxtOldPass.Text) Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        End If
                    Case 12
                        If CLS99999.grGeneral.StrAdminPass12 = "" Then
                            If CLS99999.grGeneral.StrAdminPass12 = TxtOldPass.Text Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        Else
                            If CLS99999.grGeneral.StrAdminPass12 = CLS99999.FncGetMd5Hash(TxtOldPass.Text) Then
                                FunCheckOldPassWord = True
                            Else
                                FunCheckOldPassWord = False
                            End If
                        End If
                End Select
            End With
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00902F.FunCheckOldPassWord", Err.Description, "")
        End Try
    End Function

    '************************************************************************************************
    '*　機能：　入力内容をチェックする。
    '*
    '*　戻値：　True = OK  False = NG
    '*
    '*　備考：
    '************************************************************************************************
    Private Function Fnc_textChack() As Boolean

        Dim strValue As String
        Dim ret As Integer
        Dim strMsgCd, strMsg As String
        Dim intCnt As Integer

        strValue = ""
        strMsgCd = ""
        strMsg = ""
        intCnt = 0

        Try

            ' Stays False unless all four fields pass, and also when an exception occurs.
            Fnc_textChack = False

            ' Checks the name, the old password and the first and second new passwords in that
            ' order. It stops at the first failure, so later fields are left unchecked.
            For intCnt = 1 To 4

                Select Case intCnt

                    Case 1
                        strValue = TxtAdminName.Text.Trim
                        ' A FncTextChk result of 0 counts as valid and -1 to -4 are mapped to
                        ' messages below. The name is checked with False and 0, where the password
                        ' fields use True and 1.
                        ret = CLS99999.FncTextChk(strValue, False, 32, 0, strMsg)
                    Case 2
                        strValue = TxtOldPass.Text.Trim
                        ret = CLS99999.FncTextChk(strValue, True, 32, 1, strMsg)
                    Case 3
                        strValue = TxtNewPass1.Text.Trim
                        ret = CLS99999.FncTextChk(strValue, True, 32, 1, strMsg)
                    Case 4
                        strValue = TxtNewPass2.Text.Trim
                        ret = CLS99999.FncTextChk(strValue, True, 32, 1, strMsg)

                End Select

                ' On success the trimmed value is written back to its box, so a password typed
                ' with surrounding spaces is hashed or compared without them.
                If ret = 0 Then
                    Select Case intCnt
                        Case 1
                            TxtAdminName.Text = strValue
                        Case 2
                            TxtOldPass.Text = strValue
                        Case 3
                            TxtNewPass1.Text = strValue
                        Case 4
                            TxtNewPass2.Text = strValue
                    End Select
                Else
                    ' Each failure code has its own message; for example, -2 on TxtOldPass gives
                    ' message 00012 and focus on TxtOldPass. Because the loop exits on the first
                    ' failure, an unlisted nonzero code leaves strMsgCd at its initial value.
                    Select Case ret
                        Case -1
                            strMsgCd = "00009"
                        Case -2
                            strMsgCd = "00012"
                        Case -3
                            strMsgCd = "00004"
                        Case -4
                            strMsgCd = "00019"
                    End Select
                    ' The chosen code goes to FncReadErrMsg, then the failing field receives focus
                    ' so the user can correct it.
                    Call CLS99999.FncReadErrMsg(strMsgCd, strMsg)
                    Select Case intCnt
                        Case 1
                            TxtAdminName.Focus()
                        Case 2
                            TxtOldPass.Focus()
                        Case 3
                            TxtNewPass1.Focus()
                        Case 4
                            TxtNewPass2.Focus()
                    End Select
                    Exit Function
                End If

            Next

            ' Reached only when all four fields returned 0 from FncTextChk.
            Fnc_textChack = True

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00902F.Fnc_textChack", Err.Description, "")
        End Try
    End Function
#End Region

#Region "インスタンス"

    '************************************************************************************************
    '*　機能：　指定されたインスタンスで初期化を行う
    '*
    '*　戻値：  無し
    '*
    '*　備考：　フォームを参照渡していますので、相手のフォームをこのフォームから閉じる場合は、
    '* 　　　　　相手のフォームを閉じるメソッドを作成する必要があります。
    '************************************************************************************************
    Public Sub Instance(ByVal frm As DigiV00900F)
        Try
            ' Replaces the instance created with the field, so Load, FormClosing and the write
            ' read AdminPassFlag and the name boxes from the calling form. It must be called
            ' before the form is shown.
            DigiV00900F = frm
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00902F.Instance", Err.Description, "")
        End Try

    End Sub
#End Region

End Class

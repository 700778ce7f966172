''' <summary>
''' Lets an operator keep up to twelve administrator names in the shared settings object
''' submain.CLS99999.grGeneral, which is read from and written to the ini through CLS99999. On load,
''' Sub_FormloadInf re-reads the ini, styles the form and copies each StrAdminNameN into
''' TxtAdminNameN. Editing a name box relabels that slot's button, enables or disables its password
''' button, and enables CmdSave, which serves as the unsaved-changes flag. Saving, from CmdSave or
''' from answering Yes on close, first passes FncIns_Chk, then writes via Sub_UpdataIni and re-reads
''' the ini. The per-slot buttons record their slot number in a public field before opening a modal
''' dialog with this form passed to Instance, and the form will not close while all twelve stored
''' names are blank.
''' </summary>
Public Class DigiV00900F

    '****************************************************************
    '* フォーム名    : 管理者名・パスワード登録                     *
    '* フォームID    : DigiV00900F                                  *
    '****************************************************************

    Public AdminNameFlag As Integer = 0
    ''' <summary>
    ''' AdminNameFlag and AdminPassFlag hold the slot number, 1 to 12, of the last clicked name or
    ''' password button, and stay 0 until one is clicked. Both are public and are set just before
    ''' the dialog opens with this form handed to Instance. Neither is reset after the dialog
    ''' closes, so each keeps its last slot.
    ''' </summary>
    Public AdminPassFlag As Integer = 0

#Region "Form Close処理"


    ''' <summary>
    ''' Runs on every close request, including the Close() call in CmdEnd_Click. Two gates apply in
    ''' order: first the save prompt, shown only while CmdSave is enabled, then the check that at
    ''' least one stored name exists. Either gate can set e.Cancel and keep the form open.
    ''' </summary>
    Private Sub DigiV00900F_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim strMsgCd As String = ""

        Try

            ' CmdSave.Enabled serves as the dirty flag. SubMeisai_TextChanged sets it, and
            ' Sub_FormloadInf and CmdSave_Click clear it, so the prompt only appears after a name
            ' was edited and not yet saved.
            If CmdSave.Enabled = True Then
                '保存メッセージ出力 
                Select Case submain.CLS99999.FncReadErrMsg("00001", strMsgCd)
                    ' Keeps the form open with the edited names still in the boxes and CmdSave
                    ' still enabled.
                    Case MsgBoxResult.Cancel
                        e.Cancel = True '抑止
                    ' Closes without writing. grGeneral still holds the values last read from the
                    ' ini, and those are what the blank-name check below inspects.
                    Case MsgBoxResult.No
                    Case MsgBoxResult.Yes
                        ' FncIns_Chk has already read its message and focused the failing box. The
                        ' handler only blocks the close and returns, so the blank-name check is
                        ' skipped on this path.
                        If FncIns_Chk() = False Then
                            e.Cancel = True '抑止
                            Exit Sub
                        End If

                        ' Order matters: the boxes must be copied into grGeneral before
                        ' Sub_UpdataIni writes, and the re-read afterwards brings grGeneral back
                        ' in line with the file.
                        Call Sub_BeforeUpdataIni()                    'ini更新前準備
                        Call Sub_UpdataIni("General")                 'ini更新処理

                        ' The result of this re-read is not tested, so a False here does not stop
                        ' the close. The other two re-read sites end the application instead.
                        submain.CLS99999.FncIniRead(strMsgCd)         'ini再読込み
                    Case Else
                End Select

            End If
            ' Tests grGeneral, not the text boxes. After a Yes it sees the just-saved names, and
            ' after a No it sees the names last read. Example: if only slots 3 and 7 hold names,
            ' StrAdminName3 is non-blank, the And chain is False and the close goes ahead. With
            ' all twelve blank after Trim, message 00038 is read and the close is cancelled.
            If submain.CLS99999.grGeneral.StrAdminName1.Trim = "" _
            And submain.CLS99999.grGeneral.StrAdminName2.Trim = "" _
            And submain.CLS99999.grGeneral.StrAdminName3.Trim = "" _
            And submain.CLS99999.grGeneral.StrAdminName4.Trim = "" _
            And submain.CLS99999.grGeneral.StrAdminName5.Trim = "" _
            And submain.CLS99999.grGeneral.StrAdminName6.Trim = "" _
            And submain.CLS99999.grGeneral.StrAdminName7.Trim = "" _
            And submain.CLS99999.grGeneral.StrAdminName8.Trim = "" _
            And submain.CLS99999.grGeneral.StrAdminName9.Trim = "" _
            And submain.CLS99999.grGeneral.StrAdminName10.Trim = "" _
            And submain.CLS99999.grGeneral.StrAdminName11.Trim = "" _
            And submain.CLS99999.grGeneral.StrAdminName12.Trim = "" Then
                ' The close is cancelled even if the user already chose No or Yes above. The form
                ' therefore cannot be left while every stored name is blank.
                submain.CLS99999.FncReadErrMsg("00038", strMsgCd)
                e.Cancel = True '抑止
            End If

        Catch ex As Exception
            ' An exception anywhere in the handler is reported with this method's name. e.Cancel
            ' keeps whatever value it had when the exception was raised.
            submain.CLS99999.FncRebootErrMsg("DigiV00900F.DigiV00900F_FormClosing", Err.Description, "")
        End Try

    End Sub

#End Region '() 追加 2010/02/19() クチコミ#1(Mantis#0394)

#Region "フォームロード処理"

    '****************************************************************
    '*  機能      : フォームロード(本体)                            *
    '*  返り値    : なし                                            *
    '*  機能説明  :                                                 *
    '*  備考      :                                                 *
    '****************************************************************
    Private Sub DigiV00900F_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                Handles MyBase.Load
        Dim strMsgCd As String = ""        'メッセージコード
        Try
            ' Both results of FncFormCtlMuteSet lead to exactly one Sub_FormloadInf call. The
            ' False branch returns right after it, and the True branch reaches the same call
            ' below.
            If submain.CLS99999.FncFormCtlMuteSet(Me, strMsgCd) = True Then
            Else
                Call Sub_FormloadInf()
                Exit Sub
            End If

            ' Fills the form from a fresh ini read. That leaves CmdSave disabled, so closing
            ' straight away does not prompt.
            Call Sub_FormloadInf()      'ファイルを読み込んでフォームに出力

        Catch ex As Exception
            '処理エラー
            submain.CLS99999.FncRebootErrMsg("DigiV00900F.DigiV00900F_Load", Err.Description, "")
        End Try

    End Sub

#End Region

#Region "フォームイベント"

#Region "エリア移動処理"

    '****************************************************************
    '*  機能      : エリア移動処理(GotFocus処理)                                 *
    '****************************************************************
    Private Sub Meisai_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                            Handles TxtAdminName1.GotFocus, TxtAdminName2.GotFocus, TxtAdminName3.GotFocus _
                            , TxtAdminName4.GotFocus, TxtAdminName5.GotFocus, TxtAdminName6.GotFocus _
                            , TxtAdminName7.GotFocus, TxtAdminName8.GotFocus, TxtAdminName9.GotFocus _
                            , TxtAdminName10.GotFocus, TxtAdminName11.GotFocus, TxtAdminName12.GotFocus

        Try
            ' sender is typed Object, so Text, SelectAll, Name and ImeMode are late-bound and
            ' resolved at run time. Selecting an existing name lets the user overwrite it by
            ' typing. A box that is empty after Trim is left as it is.
            If sender.Text.Trim <> "" Then
                sender.SelectAll()
            End If

            ' The handler is attached only to the twelve name boxes, so this branch is the one
            ' taken for every event it receives.
            If (sender.Name = "TxtAdminName1" _
              Or sender.Name = "TxtAdminName2" _
              Or sender.Name = "TxtAdminName3" _
              Or sender.Name = "TxtAdminName4" _
              Or sender.Name = "TxtAdminName5" _
              Or sender.Name = "TxtAdminName6" _
              Or sender.Name = "TxtAdminName7" _
              Or sender.Name = "TxtAdminName8" _
              Or sender.Name = "TxtAdminName9" _
              Or sender.Name = "TxtAdminName10" _
              Or sender.Name = "TxtAdminName11" _
              Or sender.Name = "TxtAdminName12") Then

                ' Turns the input method editor on whenever a name box gains focus, however the
                ' focus arrived.
                sender.ImeMode() = ImeMode.On
            ElseIf (sender.Name = "TxtAdminPass1" _
              Or sender.Name = "TxtAdminPass2" _
              Or sender.Name = "TxtAdminPass3" _
              Or sender.Name = "TxtAdminPass4" _
              Or sender.Name = "TxtAdminPass5" _
              Or sender.Name = "TxtAdminPass6" _
              Or sender.Name = "TxtAdminPass7" _
              Or sender.Name = "TxtAdminPass8" _
              Or sender.Name = "TxtAdminPass9" _
              Or sender.Name = "TxtAdminPass10" _
              Or sender.Name = "TxtAdminPass11" _
              Or sender.Name = "TxtAdminPass12") Then

                ' Turns the input method editor off for controls named TxtAdminPass1 to
                ' TxtAdminPass12.
                sender.ImeMode() = ImeMode.Off
            End If

        Catch ex As Exception
            '処理エラー
            submain.CLS99999.FncRebootErrMsg("DigiV00900F.Meisai_GotFocus", Err.Description, "")
        End Try

    End Sub

#End Region

#Region "フォーカス処理"

    '****************************************************************
    '* イベント　　：フォーカス処理                                 *
    '****************************************************************
    Private Sub SubMeisai_TextChanged(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles TxtAdminName1.TextChanged, TxtAdminName2.TextChanged, TxtAdminName3.TextChanged, TxtAdminName4.TextChanged, TxtAdminName5.TextChanged, TxtAdminName6.TextChanged, TxtAdminName7.TextChanged, TxtAdminName8.TextChanged, TxtAdminName9.TextChanged _
                                                                                           , TxtAdminName10.TextChanged, TxtAdminName11.TextChanged, TxtAdminName12.TextChanged

        ' TextChanged is raised by code assignments as well as typing. Sub_FormloadInf's twelve
        ' assignments therefore run this handler and enable CmdSave, which Sub_FormloadInf then
        ' disables again.
        Dim strMsgCd As String = ""           'MsgCD
        ' SubOtherMuteSet fills this array with the caption texts for the name buttons. Index 0 is
        ' used when a slot's name is empty and index 1 otherwise. The call must therefore run
        ' before the Select and must yield at least two entries.
        Dim strAdminChangeBtn() As String = Nothing       'AdminChangeBtn

        '2010.10.25 障害#0444 START
        submain.CLS99999.SubOtherMuteSet(Me.Name, 1, 2, strAdminChangeBtn, strMsgCd)
        '2010.10.25 障害#0444 END(仮対処)
        Try
            '2010.10.19 START 障害コード0444 無効処理
            Select Case sender.name
                ' Each case updates only the slot whose box raised the event. The test is Text =
                ' "" without Trim, so a name of only spaces counts as present here, while
                ' FncIns_Chk and Cmd_Admin_Click trim before testing.
                Case "TxtAdminName1"
                    If TxtAdminName1.Text = "" Then
                        ' Example: clearing TxtAdminName1 sets Cmd_Admin1's caption to entry 0 and
                        ' disables Cmd_AdminPass1. Typing any character switches the caption to
                        ' entry 1 and re-enables the password button. A password dialog can
                        ' therefore only be opened for a slot with a name.
                        Cmd_Admin1.Text = strAdminChangeBtn(0)     '管理者設定クリック
                        Cmd_AdminPass1.Enabled = False
                    Else
                        Cmd_Admin1.Text = strAdminChangeBtn(1)     '管理者変更クリック
                        Cmd_AdminPass1.Enabled = True
                    End If
                Case "TxtAdminName2"
                    If TxtAdminName2.Text = "" Then
                        Cmd_Admin2.Text = strAdminChangeBtn(0)
                        Cmd_AdminPass2.Enabled = False
                    Else
                        Cmd_Admin2.Text = strAdminChangeBtn(1)
                        Cmd_AdminPass2.Enabled = True
                    End If
                Case "TxtAdminName3"
                    If TxtAdminName3.Text = "" Then
                        Cmd_Admin3.Text = strAdminChangeBtn(0)
                        Cmd_AdminPass3.Enabled = False
                    Else
                        Cmd_Admin3.Text = strAdminChangeBtn(1)
                        Cmd_AdminPass3.Enabled = True
                    End If
                Case "TxtAdminName4"
                    If TxtAdminName4.Text = "" Then
                        Cmd_Admin4.Text = strAdminChangeBtn(0)
                        Cmd_AdminPass4.Enabled = False
                    Else
                        Cmd_Admin4.Text = strAdminChangeBtn(1)
                        Cmd_AdminPass4.Enabled = True
                    End If
                Case "TxtAdminName5"
                    If TxtAdminName5.Text = "" Then
                        Cmd_Admin5.Text = strAdminChangeBtn(0)
                        Cmd_AdminPass5.Enabled = False
                    Else
                        Cmd_Admin5.Text = strAdminChangeBtn(1)
                        Cmd_AdminPass5.Enabled = True
                    End If
                Case "TxtAdminName6"
                    If TxtAdminName6.Text = "" Then
                        Cmd_Admin6.Text = strAdminChangeBtn(0)
                        Cmd_AdminPass6.Enabled = False
                    Else
                        Cmd_Admin6.Text = strAdminChangeBtn(1)
                        Cmd_AdminPass6.Enabled = True
                    End If
                Case "TxtAdminName7"
                    If TxtAdminName7.Text = "" Then
                        Cmd_Admin7.Text = strAdminChangeBtn(0)
                        Cmd_AdminPass7.Enabled = False
                    Else
                        Cmd_Admin7.Text = strAdminChangeBtn(1)
                        Cmd_AdminPass7.Enabled = True
                    End If
                Case "TxtAdminName8"
                    If TxtAdminName8.Text = "" Then
                        Cmd_Admin8.Text = strAdminChangeBtn(0)
                        Cmd_AdminPass8.Enabled = False
                    Else
                        Cmd_Admin8.Text = strAdminChangeBtn(1)
                        Cmd_AdminPass8.Enabled = True
                    End If
                Case "TxtAdminName9"
                    If TxtAdminName9.Text = "" Then
                        Cmd_Admin9.Text = strAdminChangeBtn(0)
                        Cmd_AdminPass9.Enabled = False
                    Else
                        Cmd_Admin9.Text = strAdminChangeBtn(1)
                        Cmd_AdminPass9.Enabled = True
                    End If
                Case "TxtAdminName10"
                    If TxtAdminName10.Text = "" Then
                        Cmd_Admin10.Text = strAdminChangeBtn(0)
                        Cmd_AdminPass10.Enabled = False
                    Else
                        Cmd_Admin10.Text = strAdminChangeBtn(1)
                        Cmd_AdminPass10.Enabled = True
                    End If
                Case "TxtAdminName11"
                    If TxtAdminName11.Text = "" Then
                        Cmd_Admin11.Text = strAdminChangeBtn(0)
                        Cmd_AdminPass11.Enabled = False
                    Else
                        Cmd_Admin11.Text = strAdminChangeBtn(1)
                        Cmd_AdminPass11.Enabled = True
                    End If
                ' Slot 12 is handled the same way as slots 1 to 11, with its own button pair.
                Case "TxtAdminName12"
                    If TxtAdminName12.Text = "" Then
                        Cmd_Admin12.Text = strAdminChangeBtn(0)
                        Cmd_AdminPass12.Enabled = False
                    Else
                        Cmd_Admin12.Text = strAdminChangeBtn(1)
                        Cmd_AdminPass12.Enabled = True
                    End If
            End Select
            '2010.10.19 END 障害コード0444 無効処理

            CmdSave.Enabled = True

        Catch ex As Exception
            ' CmdSave is enabled just before this Catch, after whichever case ran. An exception
            ' raised earlier in the Try leaves CmdSave as it was.
            submain.CLS99999.FncRebootErrMsg("DigiV00900F.SubMeisai_TextChanged", Err.Description, "")
        End Try

    End Sub
#End Region

#Region "保存ボタンクリック"

    '****************************************************************
    '*  機能      : 設定ファイル書込み(本体)                        *
    '*  返り値    : なし                                            *
    '*  機能説明  : 設定ファイルに書込みを行う                      *
    '*  備考      :                                                 *
    '****************************************************************
    Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                                        Handles CmdSave.Click
        Dim strMsgCd As String = ""        'MsgCD

        Try
            ' A failed check has already read its message and focused the failing box. CmdSave
            ' stays enabled, so the save prompt will still appear on close.
            If (FncIns_Chk() = False) Then                 '入力チェックへ
                Exit Sub
            End If

            ' Writes through FncIniUpdate with the "General" argument. If that write returns
            ' False, Sub_UpdataIni reloads the form from the ini, replacing the typed names.
            Call Sub_UpdataIni("General")     'ini更新処理
            ' Clearing the dirty flag here stops FormClosing from prompting again for the same
            ' names.
            CmdSave.Enabled = False                        '保存ボタンEnable

            ' A failed re-read ends the whole application with End. Execution stops there without
            ' raising FormClosing and without reaching the Catch below.
            If (submain.CLS99999.FncIniRead(strMsgCd) = False) Then    'ini再読込み
                End
            End If

        Catch ex As Exception
            '処理エラー
            submain.CLS99999.FncRebootErrMsg("DigiV00900F.CmdSave_Click", Err.Description, "")
        End Try

    End Sub

#End Region

#Region "戻るボタンクリック"

    '****************************************************************
    '*  機能      : 終了ボタンクリック	                            *
    '*  返り値    : なし                                            *
    '*  機能説明  : 終了ボタンクリック	                            *
    '*  備考      :                                                 *
    '****************************************************************
    Private Sub CmdEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                                    Handles CmdEnd.Click
        Try
            ' Close raises FormClosing, where the save prompt or the blank-name check may cancel
            ' it. This button therefore does not always close the form.
            Close()
        Catch ex As Exception
            submain.CLS99999.FncRebootErrMsg("DigiV00900F.CmdEnd_Click", Err.Description, "")
        End Try
    End Sub

#End Region

#End Region

#Region "フォームロード処理"

#Region "iniファイル情報フォームに出力"

    '****************************************************************
    '*  機能      : 設定ファイル読込み(本体)                        *
    '*  返り値    : なし                                            *
    '*  機能説明  : 設定ファイルを読込み、フォームに出力する        *
    '*  備考      :                                                 *
    '****************************************************************
    Private Sub Sub_FormloadInf()
        Dim strMsgCd As String = ""
        Try

            ' Each label is given a new bold Font with its current name and size. This runs on
            ' every Sub_FormloadInf call, including the reload that Sub_UpdataIni triggers after a
            ' failed write.
            Me.LblTilte_AdminName1.Font = New System.Drawing.Font(LblTilte_AdminName1.Font.Name, LblTilte_AdminName1.Font.Size, Drawing.FontStyle.Bold)
            Me.LblTilte_AdminName2.Font = New System.Drawing.Font(LblTilte_AdminName2.Font.Name, LblTilte_AdminName2.Font.Size, Drawing.FontStyle.Bold)
            Me.LblTilte_AdminName3.Font = New System.Drawing.Font(LblTilte_AdminName3.Font.Name, LblTilte_AdminName3.Font.Size, Drawing.FontStyle.Bold)
            Me.LblTilte_AdminName4.Font = New System.Drawing.Font(LblTilte_AdminName4.Font.Name, LblTilte_AdminName4.Font.Size, Drawing.FontStyle.Bold)
            Me.LblTilte_AdminName5.Font = New System.Drawing.Font(LblTilte_AdminName5.Font.Name, LblTilte_AdminName5.Font.Size, Drawing.FontStyle.Bold)
            Me.LblTilte_AdminName6.Font = New System.Drawing.Font(LblTilte_AdminName6.Font.Name, LblTilte_AdminName6.Font.Size, Drawing.FontStyle.Bold)
            Me.LblTilte_AdminName7.Font = New System.Drawing.Font(LblTilte_AdminName7.Font.Name, LblTilte_AdminName7.Font.Size, Drawing.FontStyle.Bold)
            Me.LblTilte_AdminName8.Font = New System.Drawing.Font(LblTilte_AdminName8.Font.Name, LblTilte_AdminName8.Font.Size, Drawing.FontStyle.Bold)
            Me.LblTilte_AdminName9.Font = New System.Drawing.Font(LblTilte_AdminName9.Font.Name, LblTilte_AdminName9.Font.Size, Drawing.FontStyle.Bold)
            Me.LblTilte_AdminName10.Font = New System.Drawing.Font(LblTilte_AdminName10.Font.Name, LblTilte_AdminName10.Font.Size, Drawing.FontStyle.Bold)
            Me.LblTilte_AdminName11.Font = New System.Drawing.Font(LblTilte_AdminName11.Font.Name, LblTilte_AdminName11.Font.Size, Drawing.FontStyle.Bold)
            Me.LblTilte_AdminName12.Font = New System.Drawing.Font(LblTilte_AdminName12.Font.Name, LblTilte_AdminName12.Font.Size, Drawing.FontStyle.Bold)


            ' The group boxes get the same bold treatment. Child controls that do not set their
            ' own Font inherit it through the ambient Font property.
            Me.GrpAdmin1.Font = New System.Drawing.Font(GrpAdmin1.Font.Name, GrpAdmin1.Font.Size, Drawing.FontStyle.Bold)
            Me.GrpAdmin2.Font = New System.Drawing.Font(GrpAdmin2.Font.Name, GrpAdmin2.Font.Size, Drawing.FontStyle.Bold)
            Me.GrpAdmin3.Font = New System.Drawing.Font(GrpAdmin3.Font.Name, GrpAdmin3.Font.Size, Drawing.FontStyle.Bold)
            Me.GrpAdmin4.Font = New System.Drawing.Font(GrpAdmin4.Font.Name, GrpAdmin4.Font.Size, Drawing.FontStyle.Bold)
            Me.GrpAdmin5.Font = New System.Drawing.Font(GrpAdmin5.Font.Name, GrpAdmin5.Font.Size, Drawing.FontStyle.Bold)
            Me.GrpAdmin6.Font = New System.Drawing.Font(GrpAdmin6.Font.Name, GrpAdmin6.Font.Size, Drawing.FontStyle.Bold)
            Me.GrpAdmin7.Font = New System.Drawing.Font(GrpAdmin7.Font.Name, GrpAdmin7.Font.Size, Drawing.FontStyle.Bold)
            Me.GrpAdmin8.Font = New System.Drawing.Font(GrpAdmin8.Font.Name, GrpAdmin8.Font.Size, Drawing.FontStyle.Bold)
            Me.GrpAdmin9.Font = New System.Drawing.Font(GrpAdmin9.Font.Name, GrpAdmin9.Font.Size, Drawing.FontStyle.Bold)
            Me.GrpAdmin10.Font = New System.Drawing.Font(GrpAdmin10.Font.Name, GrpAdmin10.Font.Size, Drawing.FontStyle.Bold)
            Me.GrpAdmin11.Font = New System.Drawing.Font(GrpAdmin11.Font.Name, GrpAdmin11.Font.Size, Drawing.FontStyle.Bold)
            Me.GrpAdmin12.Font = New System.Drawing.Font(GrpAdmin12.Font.Name, GrpAdmin12.Font.Size, Drawing.FontStyle.Bold)


            ' Only CmdEnd and CmdSave are bolded among the buttons here. The per-slot name and
            ' password buttons keep their designer fonts.
            Me.CmdEnd.Font = New System.Drawing.Font(CmdEnd.Font.Name, CmdEnd.Font.Size, Drawing.FontStyle.Bold)
            Me.CmdSave.Font = New System.Drawing.Font(CmdSave.Font.Name, CmdSave.Font.Size, Drawing.FontStyle.Bold)

            ' ForeColor is also ambient, so controls inside each group that have no colour of
            ' their own take on dark blue as well.
            GrpAdmin1.ForeColor = Drawing.Color.DarkBlue
            GrpAdmin2.ForeColor = Drawing.Color.DarkBlue
            GrpAdmin3.ForeColor = Drawing.Color.DarkBlue
            GrpAdmin4.ForeColor = Drawing.Color.DarkBlue
            GrpAdmin5.ForeColor = Drawing.Color.DarkBlue
            GrpAdmin6.ForeColor = Drawing.Color.DarkBlue
            GrpAdmin7.ForeColor = Drawing.Color.DarkBlue
            GrpAdmin8.ForeColor = Drawing.Color.DarkBlue
            GrpAdmin9.ForeColor = Drawing.Color.DarkBlue
            GrpAdmin10.ForeColor = Drawing.Color.DarkBlue
            GrpAdmin11.ForeColor = Drawing.Color.DarkBlue
            GrpAdmin12.ForeColor = Drawing.Color.DarkBlue

            ' The ini is read again before the boxes are filled, so the form shows the file's
            ' contents rather than whatever grGeneral held before. If the read fails, the
            ' application ends.
            If (submain.CLS99999.FncIniRead(strMsgCd) = False) Then 'ini再読込み
                End
            End If
            ' Each stored name is trimmed before display. Each assignment raises TextChanged,
            ' which sets the slot's caption and password button and enables CmdSave.
            TxtAdminName1.Text = submain.CLS99999.grGeneral.StrAdminName1.Trim
            TxtAdminName2.Text = submain.CLS99999.grGeneral.StrAdminName2.Trim
            TxtAdminName3.Text = submain.CLS99999.grGeneral.StrAdminName3.Trim
            TxtAdminName4.Text = submain.CLS99999.grGeneral.StrAdminName4.Trim
            TxtAdminName5.Text = submain.CLS99999.grGeneral.StrAdminName5.Trim
            TxtAdminName6.Text = submain.CLS99999.grGeneral.StrAdminName6.Trim
            TxtAdminName7.Text = submain.CLS99999.grGeneral.StrAdminName7.Trim
            TxtAdminName8.Text = submain.CLS99999.grGeneral.StrAdminName8.Trim
            TxtAdminName9.Text = submain.CLS99999.grGeneral.StrAdminName9.Trim
            TxtAdminName10.Text = submain.CLS99999.grGeneral.StrAdminName10.Trim
            TxtAdminName11.Text = submain.CLS99999.grGeneral.StrAdminName11.Trim
            TxtAdminName12.Text = submain.CLS99999.grGeneral.StrAdminName12.Trim
            ' Must come after the twelve assignments, because their TextChanged events re-enable
            ' CmdSave. Disabling it last marks the freshly loaded form as having no unsaved edits.
            CmdSave.Enabled = False    '保存ボタンEnable

        Catch ex As Exception
            '処理エラー
            submain.CLS99999.FncRebootErrMsg("DigiV00900F.Sub_FormloadInf", Err.Description, "")
        End Try

    End Sub

#End Region

#End Region

#Region "設定ファイル更新処理"

#Region "設定ファイル更新前準備"

    '****************************************************************
    '*  機能      : 設定ファイル更新前準備                          *
    '*  返り値    : なし                                            *
    '*  機能説明  : 設定ファイル更新前にフォーム上のデータを        *
    '*            ： 取得する                                       *
    '*  備考      :                                                 *
    '****************************************************************
    Private Sub Sub_BeforeUpdataIni()

        ' Overwrites all twelve grGeneral slots with the trimmed box text, so a blank box becomes
        ' an empty name. Only the in-memory copy changes here; nothing reaches the file until
        ' Sub_UpdataIni runs.
        Try
            'フォーム上のデータを取得
            submain.CLS99999.grGeneral.StrAdminName1 = Trim(TxtAdminName1.Text)
            submain.CLS99999.grGeneral.StrAdminName2 = Trim(TxtAdminName2.Text)
            submain.CLS99999.grGeneral.StrAdminName3 = Trim(TxtAdminName3.Text)
            submain.CLS99999.grGeneral.StrAdminName4 = Trim(TxtAdminName4.Text)
            submain.CLS99999.grGeneral.StrAdminName5 = Trim(TxtAdminName5.Text)
            submain.CLS99999.grGeneral.StrAdminName6 = Trim(TxtAdminName6.Text)
            submain.CLS99999.grGeneral.StrAdminName7 = Trim(TxtAdminName7.Text)
            submain.CLS99999.grGeneral.StrAdminName8 = Trim(TxtAdminName8.Text)
            submain.CLS99999.grGeneral.StrAdminName9 = Trim(TxtAdminName9.Text)
            submain.CLS99999.grGeneral.StrAdminName10 = Trim(TxtAdminName10.Text)
            submain.CLS99999.grGeneral.StrAdminName11 = Trim(TxtAdminName11.Text)
            submain.CLS99999.grGeneral.StrAdminName12 = Trim(TxtAdminName12.Text)

        Catch ex As Exception
            'フォーム上のデータを取得処理においてエラーが発生した時はエラーを表示する
            submain.CLS99999.FncRebootErrMsg("DigiV00900F.Sub_BeforeUpdataIni", Err.Description, "")
        End Try

    End Sub

#End Region

#Region "設定ファイル更新処理"

    '****************************************************************
    '*  機能      : 設定ファイル更新処理                            *
    '*  返り値    : なし                                            *
    '*  機能説明  : フォーム上のデータを取得して、ini更新処理を行う*
    '*  備考      :                                                 *
    '****************************************************************
    Private Sub Sub_UpdataIni(ByVal Sinidata As String)
        Dim strMsgCd As String = ""

        ' Sinidata is passed unchanged to FncIniUpdate, and the only value used in this form is
        ' "General". On a False result, Sub_FormloadInf re-reads the ini and refills the boxes,
        ' which discards the unsaved edits and disables CmdSave.
        Try
            'ini更新
            If (submain.CLS99999.FncIniUpdate(Sinidata, strMsgCd) = True) Then            'ファイルへの書込み処理
            Else
                'エラーメッセージ出力                                                 
                Sub_FormloadInf()
            End If
        Catch ex As Exception
            '設定ファイル更新処理においてエラーが発生した時はエラーを表示する
            submain.CLS99999.FncRebootErrMsg("DigiV00900F.Sub_UpdataIni", Err.Description, "")
        End Try

    End Sub

#End Region

#End Region

#Region "入力チェック処理"

    '****************************************************************
    '*  機能      : 入力チェック処理                                *
    '*  返り値    : True  - 入力チェックOK                          *
    '*              False - 入力チェックNG                          *
    '*  機能説明  : ドライバー情報データの入力チェック              *
    '*  備考      :                                                 *
    '****************************************************************
    Private Function FncIns_Chk() As Boolean

        Dim intChkRet As Integer = 0        '入力文字数
        Dim strValue As String = ""         '入力値チェック
        Dim strMsg As String = ""           '出力メッセージ
        Dim strMsgCd As String = ""         'MsgCD
        Dim i As Integer = 0                'カウント

        ' The array has 13 elements, 0 to 12. Index 0 is left Nothing so that array index and
        ' slot number match.
        Dim Instxt(12) As System.Windows.Forms.TextBox

        Dim flgOutput As Integer = 0        '出力フラグ
        Dim cnt As Integer = 0              'カウント

        Try

            ' Set first so that every early Exit Function and the exception path return False.
            ' Only running through both checks reaches the True at the end.
            FncIns_Chk = False

            '管理者名称
            Instxt(1) = TxtAdminName1
            ' Slot i maps to TxtAdminNamei, the same numbering the Cmd_AdminN and Cmd_AdminPassN
            ' buttons use.
            Instxt(2) = TxtAdminName2
            Instxt(3) = TxtAdminName3
            Instxt(4) = TxtAdminName4
            Instxt(5) = TxtAdminName5
            Instxt(6) = TxtAdminName6
            Instxt(7) = TxtAdminName7
            Instxt(8) = TxtAdminName8
            Instxt(9) = TxtAdminName9
            Instxt(10) = TxtAdminName10
            Instxt(11) = TxtAdminName11
            Instxt(12) = TxtAdminName12

            ' The loop stops at the first slot whose name fails FncTextChk; 32 matches the text
            ' box MaxLength. After Exit For, i still holds that slot, and the message choice and
            ' Focus below depend on it. If every slot passes, intChkRet is 0 and i ends at 13,
            ' which is not used.
            For i = 1 To 12 Step 1
                flgOutput = 0
                ' Each value is trimmed before checking, which matches what Sub_BeforeUpdataIni
                ' stores.
                strValue = Instxt(i).Text.Trim
                intChkRet = submain.CLS99999.FncTextChk(strValue, True, 32, 0, strMsg)

                ' A zero result means the slot passed and the loop moves on. Any other result
                ' stops the loop with i left at that slot.
                If (intChkRet <> 0) Then
                    Exit For
                End If

            Next

            ' Reached with intChkRet nonzero only through the Exit For, so i is a valid slot from
            ' 1 to 12 inside this block.
            If (intChkRet <> 0) Then
                ' Result codes map to message codes: -1 gives 00009, -2 gives 00012 and -3 gives
                ' 00004. For -4 the message depends on the slot: 1, 3 and 5 give 00020, and 2, 4
                ' and 6 give 00019. Example: slot 4 returning -4 leaves i at 4, so strMsgCd
                ' becomes 00019.
                Select Case intChkRet
                    Case -1       '必須エラー
                        strMsgCd = "00009"
                    Case -2       'スペースエラー
                        strMsgCd = "00012"
                    Case -3       'バイト数エラー
                        strMsgCd = "00004"
                    Case -4
                        Select Case i
                            Case 1, 3, 5
                                strMsgCd = "00020"
                            Case 2, 4, 6
                                strMsgCd = "00019"
                        End Select
                End Select

                ' The return value is ignored here, unlike the FormClosing prompt, which branches
                ' on the MsgBoxResult returned by the same function.
                submain.CLS99999.FncReadErrMsg(strMsgCd, strMsg)

                If flgOutput = 0 Then
                    ' Instxt(i) is the box that failed, so focus lands where the user must make
                    ' the correction.
                    Instxt(i).Focus()
                End If
                ' Returns False without running the duplicate check. Only the first failing slot
                ' is reported.
                Exit Function
            End If

            '【不正】重複チェック
            For i = 1 To 12 - 1 Step 1
                For cnt = i + 1 To 12 Step 1
                    ' Pairs with a blank side are skipped, so any number of empty slots is allowed
                    ' and never counts as a duplicate.
                    If (Instxt(i).Text.Trim <> "" And Instxt(cnt).Text.Trim <> "") Then
                        If (Instxt(i).Text.Trim = Instxt(cnt).Text.Trim) Then
                            submain.CLS99999.FncReadErrMsg("00010", strMsg)
                            ' The later slot of the matching pair gets focus, and only the first
                            ' duplicate found is reported.
                            Instxt(cnt).Focus()
                            Exit Function
                        End If
                    End If
                Next
            Next


            ' Reached only when every slot passed FncTextChk and no two non-blank trimmed names
            ' are equal.
            FncIns_Chk = True

        Catch ex As Exception

            ' An exception is reported with this method's name, and the result stays False from
            ' the assignment at the top.
            submain.CLS99999.FncRebootErrMsg("DigiV00900F.FncIns_Chk", Err.Description, "")

        Finally

            ' The Finally block runs on every exit, including both Exit Function paths and the
            ' exception path. It drops the array's references to the text boxes, which has no
            ' effect on the controls themselves.
            For i = 0 To 12 Step 1
                Instxt(i) = Nothing
            Next i

        End Try

    End Function

#End Region

    '****************************************************************
    '*  機能      : 管理者設定ボタンクリック                        *
    '*  返り値    : なし                                            *
    '*  機能説明  : 管理者設定ボタンクリック                        *
    '*  備考      :                                                 *
    '****************************************************************
    '================================================================
    '2011.03.30 追加 START
    '================================================================
    Private Sub Cmd_Admin_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                            Handles Cmd_Admin1.Click _
                            , Cmd_Admin2.Click _
                            , Cmd_Admin3.Click _
                            , Cmd_Admin4.Click _
                            , Cmd_Admin5.Click _
                            , Cmd_Admin6.Click _
                            , Cmd_Admin7.Click _
                            , Cmd_Admin8.Click _
                            , Cmd_Admin9.Click _
                            , Cmd_Admin10.Click _
                            , Cmd_Admin11.Click _
                            , Cmd_Admin12.Click
        ' sender.name is late-bound, and each case first stores the slot number in AdminNameFlag.
        ' If the slot's trimmed name is empty, Digiv00901F opens; otherwise Digiv00903F opens.
        ' Using disposes the dialog once the modal ShowDialog returns.
        Try
            '管理者設定及び変更
            'Cmd_AdminChange設定時
            Select Case sender.name
                Case "Cmd_Admin1"
                    ' AdminNameFlag is set before the dialog is created, so it already holds this
                    ' slot's number when Instance receives this form.
                    AdminNameFlag = 1
                    If Trim(TxtAdminName1.Text) = "" Then
                        ' Example: clicking Cmd_Admin3 while TxtAdminName3 holds only spaces sets
                        ' AdminNameFlag to 3. Trim yields "", so Digiv00901F opens, although the
                        ' TextChanged test had treated that slot as named.
                        Using frmV00901F As New Digiv00901F
                            frmV00901F.Instance(Me)
                            frmV00901F.ShowDialog()
                        End Using
                    Else
                        ' A slot with a non-blank name always opens Digiv00903F instead.
                        Using frmV00903F As New Digiv00903F
                            frmV00903F.Instance(Me)
                            frmV00903F.ShowDialog()
                        End Using
                    End If
                Case "Cmd_Admin2"
                    AdminNameFlag = 2
                    If Trim(TxtAdminName2.Text) = "" Then
                        Using frmV00901F As New Digiv00901F
                            frmV00901F.Instance(Me)
                            frmV00901F.ShowDialog()
                        End Using
                    Else
                        Using frmV00903F As New Digiv00903F
                            frmV00903F.Instance(Me)
                            frmV00903F.ShowDialog()
                        End Using
                    End If
                Case "Cmd_Admin3"
                    AdminNameFlag = 3
                    If Trim(TxtAdminName3.Text) = "" Then
                        Using frmV00901F As New Digiv00901F
                            frmV00901F.Instance(Me)
                            frmV00901F.ShowDialog()
                        End Using
                    Else
                        Using frmV00903F As New Digiv00903F
                            frmV00903F.Instance(Me)
                            frmV00903F.ShowDialog()
                        End Using
                    End If
                Case "Cmd_Admin4"
                    AdminNameFlag = 4
                    If Trim(TxtAdminName4.Text) = "" Then
                        Using frmV00901F As New Digiv00901F
                            frmV00901F.Instance(Me)
                            frmV00901F.ShowDialog()
                        End Using
                    Else
                        Using frmV00903F As New Digiv00903F
                            frmV00903F.Instance(Me)
                            frmV00903F.ShowDialog()
                        End Using
                    End If
                Case "Cmd_Admin5"
                    AdminNameFlag = 5
                    If Trim(TxtAdminName5.Text) = "" Then
                        Using frmV00901F As New Digiv00901F
                            frmV00901F.Instance(Me)
                            frmV00901F.ShowDialog()
                        End Using
                    Else
                        Using frmV00903F As New Digiv00903F
                            frmV00903F.Instance(Me)
                            frmV00903F.ShowDialog()
                        End Using
                    End If
                Case "Cmd_Admin6"
                    AdminNameFlag = 6
                    If Trim(TxtAdminName6.Text) = "" Then
                        Using frmV00901F As New Digiv00901F
                            frmV00901F.Instance(Me)
                            frmV00901F.ShowDialog()
                        End Using
                    Else
                        Using frmV00903F As New Digiv00903F
                            frmV00903F.Instance(Me)
                            frmV00903F.ShowDialog()
                        End Using
                    End If
                Case "Cmd_Admin7"
                    AdminNameFlag = 7
                    If Trim(TxtAdminName7.Text) = "" Then
                        Using frmV00901F As New Digiv00901F
                            frmV00901F.Instance(Me)
                            frmV00901F.ShowDialog()
                        End Using
                    Else
                        Using frmV00903F As New Digiv00903F
                            frmV00903F.Instance(Me)
                            frmV00903F.ShowDialog()
                        End Using
                    End If
                Case "Cmd_Admin8"
                    AdminNameFlag = 8
                    If Trim(TxtAdminName8.Text) = "" Then
                        Using frmV00901F As New Digiv00901F
                            frmV00901F.Instance(Me)
                            frmV00901F.ShowDialog()
                        End Using
                    Else
                        Using frmV00903F As New Digiv00903F
                            frmV00903F.Instance(Me)
                            frmV00903F.ShowDialog()
                        End Using
                    End If
                Case "Cmd_Admin9"
                    AdminNameFlag = 9
                    If Trim(TxtAdminName9.Text) = "" Then
                        Using frmV00901F As New Digiv00901F
                            frmV00901F.Instance(Me)
                            frmV00901F.ShowDialog()
                        End Using
                    Else
                        Using frmV00903F As New Digiv00903F
                            frmV00903F.Instance(Me)
                            frmV00903F.ShowDialog()
                        End Using
                    End If

                ' Slots 10 to 12 follow exactly the same pattern as slots 1 to 9.
                Case "Cmd_Admin10"
                    AdminNameFlag = 10
                    If Trim(TxtAdminName10.Text) = "" Then
                        Using frmV00901F As New Digiv00901F
                            frmV00901F.Instance(Me)
                            frmV00901F.ShowDialog()
                        End Using
                    Else
                        Using frmV00903F As New Digiv00903F
                            frmV00903F.Instance(Me)
                            frmV00903F.ShowDialog()
                        End Using
                    End If
                Case "Cmd_Admin11"
                    AdminNameFlag = 11
                    If Trim(TxtAdminName11.Text) = "" Then
                        Using frmV00901F As New Digiv00901F
                            frmV00901F.Instance(Me)
                            frmV00901F.ShowDialog()
                        End Using
                    Else
                        Using frmV00903F As New Digiv00903F
                            frmV00903F.Instance(Me)
                            frmV00903F.ShowDialog()
                        End Using
                    End If
                Case "Cmd_Admin12"
                    AdminNameFlag = 12
                    If Trim(TxtAdminName12.Text) = "" Then
                        Using frmV00901F As New Digiv00901F
                            frmV00901F.Instance(Me)
                            frmV00901F.ShowDialog()
                        End Using
                    Else
                        Using frmV00903F As New Digiv00903F
                            frmV00903F.Instance(Me)
                            frmV00903F.ShowDialog()
                        End Using
                    End If


            End Select
        Catch ex As Exception
            ' Exceptions, including any raised by the dialogs or by Instance, are reported with
            ' this method's name.
            submain.CLS99999.FncRebootErrMsg("DigiV00900F.Cmd_Admin_Click", Err.Description, "")
        End Try
    End Sub
    '================================================================
    '2011.03.30 追加 END
    '================================================================

    '****************************************************************
    '*  機能      : パスワード変更ボタンクリック                    *
    '*  返り値    : なし                                            *
    '*  機能説明  : パスワード変更ボタンクリック                    *
    '*  備考      :                                                 *
    '****************************************************************
    '================================================================
    '2011.03.30 追加 START
    '================================================================
    Private Sub Cmd_AdminPass_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                            Handles Cmd_AdminPass1.Click _
                            , Cmd_AdminPass2.Click _
                            , Cmd_AdminPass3.Click _
                            , Cmd_AdminPass4.Click _
                            , Cmd_AdminPass5.Click _
                            , Cmd_AdminPass6.Click _
                            , Cmd_AdminPass7.Click _
                            , Cmd_AdminPass8.Click _
                            , Cmd_AdminPass9.Click _
                            , Cmd_AdminPass10.Click _
                            , Cmd_AdminPass11.Click _
                            , Cmd_AdminPass12.Click

        Try
            ' Only AdminPassFlag differs between slots; the same dialog, Digiv00902F, opens for
            ' every button. TextChanged disables Cmd_AdminPassN while TxtAdminNameN is empty, so
            ' this normally runs only for a slot that has a name.
            Select Case sender.name
                Case "Cmd_AdminPass1"
                    ' Example: clicking Cmd_AdminPass7 sets AdminPassFlag to 7 before the dialog
                    ' is created.
                    AdminPassFlag = 1
                Case "Cmd_AdminPass2"
                    AdminPassFlag = 2
                Case "Cmd_AdminPass3"
                    AdminPassFlag = 3
                Case "Cmd_AdminPass4"
                    AdminPassFlag = 4
                Case "Cmd_AdminPass5"
                    AdminPassFlag = 5
                Case "Cmd_AdminPass6"
                    AdminPassFlag = 6
                Case "Cmd_AdminPass7"
                    AdminPassFlag = 7
                Case "Cmd_AdminPass8"
                    AdminPassFlag = 8
                Case "Cmd_AdminPass9"
                    AdminPassFlag = 9

                Case "Cmd_AdminPass10"
                    AdminPassFlag = 10
                Case "Cmd_AdminPass11"
                    AdminPassFlag = 11
                Case "Cmd_AdminPass12"
                    AdminPassFlag = 12

            End Select
            ' The handler waits while the dialog is open, and Using disposes it afterwards.
            ' AdminPassFlag keeps its value after the dialog closes.
            Using frmV00902F As New Digiv00902F
                frmV00902F.Instance(Me)
                frmV00902F.ShowDialog()
            End Using
        Catch ex As Exception
            ' Failures are reported with this method's name, and no flag or dialog state is rolled
            ' back.
            submain.CLS99999.FncRebootErrMsg("DigiV00900F.Cmd_AdminPass_Click", Err.Description, "")
        End Try
    End Sub
    '================================================================
    '2011.03.30 追加 END
    '================================================================

    '****************************************************************
    '*  機能      : 高さより大きい場合は小さくする                  *
    '*  返り値    : なし                                            *
    '*  機能説明  : 高さより大きい場合は小さくする                  *
    '*  備考      :                                                 *
    '****************************************************************
    Private Sub TimSize_Tick(ByVal sender As Object, _
                             ByVal e As System.EventArgs) Handles TimSize.Tick
        Try
            ' WorkingArea is the primary screen's desktop area without taskbars and docked bars,
            ' even when the form sits on another monitor. The height is clamped to the range 738
            ' to 768. Examples: a working height of 1040 gives 768, 720 gives 738, and 750 gives
            ' 750. This runs on every tick, so any manual height change is overridden at the next
            ' tick.
            Dim workArea As Rectangle = Screen.PrimaryScreen.WorkingArea 'メインディスプレイのデスクトップ領域をサイズを取得

            '相対化
            '画面の高さよりフォームが大きい場合は
            If workArea.Height > 768 Then
                '高さ
                Me.Height = 768
            ElseIf workArea.Height < 738 Then
                '高さ
                Me.Height = 738
            Else
                ' Only a working-area height from 738 to 768 inclusive is used as is.
                Me.Height = workArea.Height

            End If

        Catch ex As Exception
            '処理エラー
            submain.CLS99999.FncRebootErrMsg("DigiV00100F.TimSize_Tick", Err.Description, "")
        End Try

    End Sub

End Class

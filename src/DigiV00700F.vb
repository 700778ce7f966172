' Maintains the crew master list shown in a grid. On load it builds parallel administrator name
' and code arrays from up to twelve configured names, fills the grid from CLS99999.gdtCrew and
' sorts it by code. Users add rows through the entry boxes and cmbAdmin, with each new row checked
' by FncIns_Chk; they can also edit cells in place or delete rows, and each of these changes
' enables CmdSave, which doubles as the unsaved-changes flag. Saving, from CmdSave or from the
' prompt shown on closing, runs FncFlx_chk, then FncFlxToDataSet to rebuild gdtCrew from the grid,
' then CLS99999.FncMasterDataTableToText, always in that order. Column 3 shows administrator names
' while the table stores codes, so GetAdminGrid and GetAdminCd translate between them in each
' direction through strAdminNm and strAdminCd.
Option Explicit On 

Imports Microsoft.VisualBasic
Imports System
Public Class DigiV00700F
#Region "変数宣言"
    ' グリッドデータ追加モード時に True
    Private blnEditMode As Boolean
    ''' <summary>
    ''' Pipe-separated list built by GetAdminNm and assigned to column 3's ComboList. It starts with
    ''' a single-space entry so a row can be left without an administrator. It stays empty when no
    ''' administrator name is configured.
    ''' </summary>
    Private strItem As String = "" 'グリッド用管理者マスタ全部


    ''' <summary>
    ''' strAdminNm and strAdminCd are parallel and always the same length. The last element is a
    ''' spare empty slot, so the loops over names stop at Length - 2 (AddAdminToGrid runs to
    ''' Length - 1 but never reads the spare slot), and Length &gt; 1 means at least one
    ''' administrator is configured.
    ''' </summary>
    Private strAdminNm() As String '管理者名
    Private strAdminCd() As String  '管理者コード
#End Region

#Region "フォームイベント"

    ''' <summary>
    ''' CmdSave.Enabled serves as the unsaved-changes flag. It is True only after an add, a
    ''' confirmed delete or a cell edit that has not been written yet, so a form with nothing
    ''' pending closes without any prompt. On Yes, the steps run in the same order as in
    ''' cmdSave_Click.
    ''' </summary>
    Private Sub DigiV00700F_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim strErrorMessage As String = ""
        Dim ret As Integer = 0
        If CmdSave.Enabled Then
            ' The answer to prompt 00001 is compared with vbYes, vbCancel and vbNo. The No branch
            ' is empty and leaves e.Cancel unset, so the form closes and the pending edits are
            ' dropped.
            ret = CLS99999.FncReadErrMsg("00001", strErrorMessage)
            If ret = vbYes Then '保存
                ' An invalid cell stops the close. FncFlx_chk has already shown the message and
                ' moved the grid cursor onto the failing cell.
                If Not FncFlx_chk() Then
                    e.Cancel = True
                    Exit Sub
                End If
                ' A failed copy or write keeps the form open with the edits.
                If Not FncFlxToDataSet() OrElse Not CLS99999.FncMasterDataTableToText(CLS99999.grFileName.StrCrewMasterFile, strErrorMessage) Then
                    e.Cancel = True
                End If
            ElseIf ret = vbCancel Then '取消
                ' Cancel keeps the form open with the edits intact. No closes without writing.
                e.Cancel = True
                Exit Sub
            ElseIf ret = vbNo Then   '破棄
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. subClear first resets the grid to its header row and sets the default
    ''' button states. Next the admin arrays are built. Only then are the combo, the column 3 list
    ''' and the grid rows filled, because GetAdminGrid and both list builders read the finished
    ''' arrays.
    ''' </summary>
    Private Sub DigiV00700F_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strErrorMessage As String = ""
        Dim i As Integer
        Dim strAdminCode As String
        Try
            '数値のみを許可するコントロールの生成
            CLS99999.FncFormCtlMuteSet(Me, strErrorMessage)
            subClear()

            ' Each bold font is rebuilt from the control's own font name and size, so only the
            ' style changes.
            Me.LblTilte_CrewCode.Font = New Font(LblTilte_CrewCode.Font.Name, LblTilte_CrewCode.Font.Size, FontStyle.Bold)
            Me.LblTitle_CrewName.Font = New Font(LblTitle_CrewName.Font.Name, LblTitle_CrewName.Font.Size, FontStyle.Bold)
            Me.LblTitle_CrewNameKana.Font = New Font(LblTitle_CrewNameKana.Font.Name, LblTitle_CrewNameKana.Font.Size, FontStyle.Bold)
            Me.LblTitle_AdminName.Font = New Font(LblTitle_AdminName.Font.Name, LblTitle_AdminName.Font.Size, FontStyle.Bold)
            Me.LblTilte_BelongName.Font = New Font(LblTilte_BelongName.Font.Name, LblTilte_BelongName.Font.Size, FontStyle.Bold)

            Me.CmdAdd.Font = New Font(CmdAdd.Font.Name, CmdAdd.Font.Size, FontStyle.Bold)
            Me.CmdDelete.Font = New Font(CmdDelete.Font.Name, CmdDelete.Font.Size, FontStyle.Bold)
            Me.CmdSave.Font = New Font(CmdSave.Font.Name, CmdSave.Font.Size, FontStyle.Bold)
            Me.CmdEnd.Font = New Font(CmdEnd.Font.Name, CmdEnd.Font.Size, FontStyle.Bold)

            '******************************************************************************************************
            '　機能：cmbAdmin　に管理者の設定
            '******************************************************************************************************
            ReDim strAdminNm(0)
            ReDim strAdminCd(0)

            ' Each non-blank setting grows both arrays by one and fills the slot just before the
            ' new last one, which keeps one empty spare slot at the end. Names are stored trimmed.
            ' The code is the setting's fixed position from 1 to 12, not its place in the arrays.
            ' Example: with only names 1 and 3 set, strAdminNm is {name1, name3, empty} and
            ' strAdminCd is {"1", "3", empty}.
            If CLS99999.grGeneral.StrAdminName1.Trim <> "" Then
                ReDim Preserve strAdminNm(strAdminNm.Length)
                ReDim Preserve strAdminCd(strAdminCd.Length)
                strAdminNm(strAdminNm.Length - 2) = CLS99999.grGeneral.StrAdminName1.Trim
                strAdminCd(strAdminCd.Length - 2) = "1"
            End If


            If CLS99999.grGeneral.StrAdminName2.Trim <> "" Then
                ReDim Preserve strAdminNm(strAdminNm.Length)
                ReDim Preserve strAdminCd(strAdminCd.Length)
                strAdminNm(strAdminNm.Length - 2) = CLS99999.grGeneral.StrAdminName2.Trim
                strAdminCd(strAdminCd.Length - 2) = "2"
            End If

            If CLS99999.grGeneral.StrAdminName3.Trim <> "" Then
                ReDim Preserve strAdminNm(strAdminNm.Length)
                ReDim Preserve strAdminCd(strAdminCd.Length)
                strAdminNm(strAdminNm.Length - 2) = CLS99999.grGeneral.StrAdminName3.Trim
                strAdminCd(strAdminCd.Length - 2) = "3"
            End If

            If CLS99999.grGeneral.StrAdminName4.Trim <> "" Then
                ReDim Preserve strAdminNm(strAdminNm.Length)
                ReDim Preserve strAdminCd(strAdminCd.Length)
                strAdminNm(strAdminNm.Length - 2) = CLS99999.grGeneral.StrAdminName4.Trim
                strAdminCd(strAdminCd.Length - 2) = "4"
            End If

            If CLS99999.grGeneral.StrAdminName5.Trim <> "" Then
                ReDim Preserve strAdminNm(strAdminNm.Length)
                ReDim Preserve strAdminCd(strAdminCd.Length)
                strAdminNm(strAdminNm.Length - 2) = CLS99999.grGeneral.StrAdminName5.Trim
                strAdminCd(strAdminCd.Length - 2) = "5"
            End If

            If CLS99999.grGeneral.StrAdminName6.Trim <> "" Then
                ReDim Preserve strAdminNm(strAdminNm.Length)
                ReDim Preserve strAdminCd(strAdminCd.Length)
                strAdminNm(strAdminNm.Length - 2) = CLS99999.grGeneral.StrAdminName6.Trim
                strAdminCd(strAdminCd.Length - 2) = "6"
            End If

            If CLS99999.grGeneral.StrAdminName7.Trim <> "" Then
                ReDim Preserve strAdminNm(strAdminNm.Length)
                ReDim Preserve strAdminCd(strAdminCd.Length)
                strAdminNm(strAdminNm.Length - 2) = CLS99999.grGeneral.StrAdminName7.Trim
                strAdminCd(strAdminCd.Length - 2) = "7"
            End If

            If CLS99999.grGeneral.StrAdminName8.Trim <> "" Then
                ReDim Preserve strAdminNm(strAdminNm.Length)
                ReDim Preserve strAdminCd(strAdminCd.Length)
                strAdminNm(strAdminNm.Length - 2) = CLS99999.grGeneral.StrAdminName8.Trim
                strAdminCd(strAdminCd.Length - 2) = "8"
            End If

            If CLS99999.grGeneral.StrAdminName9.Trim <> "" Then
                ReDim Preserve strAdminNm(strAdminNm.Length)
                ReDim Preserve strAdminCd(strAdminCd.Length)
                strAdminNm(strAdminNm.Length - 2) = CLS99999.grGeneral.StrAdminName9.Trim
                strAdminCd(strAdminCd.Length - 2) = "9"
            End If

            If CLS99999.grGeneral.StrAdminName10.Trim <> "" Then
                ReDim Preserve strAdminNm(strAdminNm.Length)
                ReDim Preserve strAdminCd(strAdminCd.Length)
                strAdminNm(strAdminNm.Length - 2) = CLS99999.grGeneral.StrAdminName10.Trim
                strAdminCd(strAdminCd.Length - 2) = "10"
            End If

            If CLS99999.grGeneral.StrAdminName11.Trim <> "" Then
                ReDim Preserve strAdminNm(strAdminNm.Length)
                ReDim Preserve strAdminCd(strAdminCd.Length)
                strAdminNm(strAdminNm.Length - 2) = CLS99999.grGeneral.StrAdminName11.Trim
                strAdminCd(strAdminCd.Length - 2) = "11"
            End If

            If CLS99999.grGeneral.StrAdminName12.Trim <> "" Then
                ReDim Preserve strAdminNm(strAdminNm.Length)
                ReDim Preserve strAdminCd(strAdminCd.Length)
                strAdminNm(strAdminNm.Length - 2) = CLS99999.grGeneral.StrAdminName12.Trim
                strAdminCd(strAdminCd.Length - 2) = "12"
            End If

            ' The combo gets a leading empty item and the grid list a leading space; each stands
            ' for no administrator. Later index arithmetic in AddAdminToGrid depends on that
            ' leading combo item.
            Sub_add_cmbAdmin()
            GetAdminNm()
            Me.FlxCrew.Cols(3).ComboList = strItem
            '******************************************************************************************************

            If CLS99999.gdtCrew.Count > 0 Then
                ' Rows are appended in table order and every value is set as text. An empty
                ' KanrisyaCd is first turned into "0", because GetAdminGrid passes the code
                ' through CDbl, which would raise on an empty string, while "0" yields an empty
                ' admin cell.
                For i = 0 To CLS99999.gdtCrew.Count - 1 Step 1
                    Me.FlxCrew.Rows.Add()
                    Me.FlxCrew.SetData(Me.FlxCrew.Rows.Count - 1, 0, CLS99999.gdtCrew(i).JyoumuinCd.ToString)

                    Me.FlxCrew.SetData(Me.FlxCrew.Rows.Count - 1, 1, CLS99999.gdtCrew(i).JyoumuinNm)
                    Me.FlxCrew.SetData(Me.FlxCrew.Rows.Count - 1, 2, CLS99999.gdtCrew(i).JyoumuinNmH)
                    If CLS99999.gdtCrew(i).KanrisyaCd = "" Then
                        strAdminCode = "0"
                    Else
                        strAdminCode = CLS99999.gdtCrew(i).KanrisyaCd
                    End If
                    ' A code with no matching configured administrator gives an empty cell, for
                    ' example "4" when only names 1 and 3 are set. If at least one administrator
                    ' is configured, saving that row later stores "0", since the blank cell maps
                    ' to "0" in GetAdminCd.
                    Me.FlxCrew.SetData(Me.FlxCrew.Rows.Count - 1, 3, GetAdminGrid(strAdminCode))
                    Me.FlxCrew.SetData(Me.FlxCrew.Rows.Count - 1, 4, CLS99999.gdtCrew(i).Syozoku)
                    Me.FlxCrew.SetData(Me.FlxCrew.Rows.Count - 1, 5, CLS99999.gdtCrew(i).Kanrisya)

                Next
                ' The sort on column 0 runs once, after all rows are in. Rows added later by
                ' cmdAdd_Click go to the end and are not re-sorted.
                Me.FlxCrew.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 0)
            Else
                '******************************************************************************************************
                '   乗務員マスタ　テーブル　が　０件
                '   　 　削除ボタン=使用不可 ,グリッド=使用不可
                '******************************************************************************************************
                Me.CmdDelete.Enabled = False
                Me.FlxCrew.Enabled = False
            End If
        Catch ex As Exception
            ' A failure anywhere in loading is passed to CLS99999.FncRebootErrMsg, with this
            ' method's name as the location.
            CLS99999.FncRebootErrMsg("DigiV00700F.DigiV00700F_Load", Err.Description, "")
        End Try
    End Sub
#End Region

#Region "イベント処理プロシージャ"

    '******************************************************************************************************
    '　機能：追加項目セット時のキーイベント処理
    '******************************************************************************************************
    Private Sub Meisai_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBelongName.GotFocus, TxtCrewCode.GotFocus, TxtCrewName.GotFocus, TxtCrewNameKana.GotFocus
        ' Sender is used late bound, so each control wired to this handler must expose Text,
        ' SelectAll, Name and ImeMode. The name, kana and belong boxes switch the IME on for
        ' Japanese entry. The crew code box turns it off for digit entry.
        Try
            ' Selecting the existing text lets typing replace it. An empty box is left as it is.
            If sender.Text.Trim <> "" Then
                sender.SelectAll()
            End If
            If sender.name = "TxtCrewName" Or sender.name = "TxtCrewNameKana" Or sender.name = "TxtBelongName" Then
                sender.ImeMode = ImeMode.On
            Else
                sender.ImeMode = ImeMode.Off
            End If
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.Meisai_GotFocus", Err.Description, "")
        End Try
    End Sub

    ' テキストの変更を監視
    Private Sub SubMeisai_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCrewCode.TextChanged, TxtCrewName.TextChanged, TxtCrewNameKana.TextChanged

        ' Add is allowed only when code, name and kana are all non-blank after trimming. The
        ' belong box and the admin combo are optional and are not wired to this handler, so
        ' changing them never toggles CmdAdd.
        Try
            ' テキストが入力されていない場合追加ボタン=使用不可、入力されている場合は、=使用可
            If Me.TxtCrewCode.Text.Trim = "" Or Me.TxtCrewName.Text.Trim = "" Or _
                Me.TxtCrewNameKana.Text.Trim = "" Then
                Me.CmdAdd.Enabled = False
            Else
                Me.CmdAdd.Enabled = True
            End If
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.SubMeisai_TextChanged", Err.Description, "")
        End Try
    End Sub

    Private Sub FlxCrew_StartEdit(ByVal sender As Object, _
                                  ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlxCrew.StartEdit
        ' From this point until FlxCrew_ValidateEdit runs, the typed cell value may not be
        ' committed yet. cmdSave_Click uses the flag to call FinishEditing in that window.
        blnEditMode = True
    End Sub
    Private Sub FlxCrew_ValidateEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.ValidateEditEventArgs) Handles FlxCrew.ValidateEdit
        blnEditMode = False
    End Sub

    ' 入力モードをグリッドコントロールに設定
    Private Sub FlxCrew_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlxCrew.BeforeEdit

        Try
            ' Columns 1 to 4 (name, kana, admin, belong) take Japanese text, so the IME is
            ' switched on. Column 0, the crew code, gets it off.
            Select Case e.Col
                Case 1, 2, 3, 4
                    Me.FlxCrew.ImeMode = ImeMode.On
                Case Else
                    Me.FlxCrew.ImeMode = ImeMode.Off
            End Select

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.FlxCrew_BeforeEdit", Err.Description, "")
        End Try
    End Sub

    '#########################################################################
    '
    '   システム名：DTS-A ディジタル式運行記録計 利用者ソフト
    '   関 数 名：FlxCrew_ChangeEdit()
    '   機    能：グリッド内容変更時の動作
    '   返    値：なし
    '   備    考：
    '
    '#########################################################################

    Private Sub FlxCrew_ChangeEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlxCrew.ChangeEdit
        ' Whatever cell is being edited, column 5 of the current row is overwritten with
        ' CLS99999.gIntKanriNo. This is the same value cmdAdd_Click puts in new rows, and
        ' FncFlxToDataSet saves it as Kanrisya. Any edit also enables CmdSave, which arms the save
        ' prompt in DigiV00700F_FormClosing.
        Try
            '******************************************************************************************************
            '   管理者をコード値へ変換
            '******************************************************************************************************

            Me.FlxCrew.SetData(Me.FlxCrew.Row, 5, CLS99999.gIntKanriNo)
            '******************************************************************************************************
            If Me.CmdSave.Enabled = False Then
                Me.CmdSave.Enabled = True
            End If
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.FlxCrew_ChangeEdit", Err.Description, "")
        End Try
    End Sub

    '#########################################################################
    '
    '   システム名：DTS-A ディジタル式運行記録計 利用者ソフト
    '   関 数 名：FlxCrew_SetupEditor()
    '   機    能：管理者設定
    '   返    値：なし
    '   備    考：
    '
    '#########################################################################


    Private Sub FlxCrew_SetupEditor(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlxCrew.SetupEditor

        Try

            '******************************************************************************************************
            '   機能： 　エディタがテキストボックスの場合、最大桁数を設定
            '******************************************************************************************************
            If TypeOf (Me.FlxCrew.Editor) Is TextBox Then
                Dim txtEdt As TextBox = CType(Me.FlxCrew.Editor, TextBox)
                Select Case e.Col
                    Case 1  '乗務員名(全角)
                        txtEdt.MaxLength = 16
                    Case 2  '乗務員カナ
                        txtEdt.MaxLength = 32
                    Case 3  '管理者
                        txtEdt.MaxLength = 32
                    Case 4  '所属
                        txtEdt.MaxLength = 32
                    Case Else
                        txtEdt.MaxLength = 0
                End Select
            End If

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.FlxCrew_SetupEditor", Err.Description, "")
        End Try
    End Sub

    ''' <summary>
    ''' Empties the entry boxes and cuts the grid down to its header row (row 0 is fixed, and data
    ''' rows start at 1, which every loop here relies on). It then restores the default button
    ''' states: Add and Save off until there is input or a change, Delete and End on. It also clears
    ''' the edit flag.
    ''' </summary>
    Private Sub subClear()
        Try
            '******************************************************************************************************
            '   項目クリア
            '******************************************************************************************************
            Me.TxtCrewCode.Text = ""  '乗務員コード
            Me.TxtCrewName.Text = ""  '乗務員名(全角)
            Me.TxtCrewNameKana.Text = ""  '乗務員カナ
            Me.cmbAdmin.Text = ""
            Me.TxtBelongName.Text = ""  '所属
            '******************************************************************************************************
            '   機能：フレックスクリア
            '******************************************************************************************************
            Me.FlxCrew.Rows.Count = 1
            Me.FlxCrew.Enabled = True
            '******************************************************************************************************
            '   機能：ボタンの使用可否設定
            '******************************************************************************************************
            Me.CmdAdd.Enabled = False
            Me.CmdDelete.Enabled = True
            Me.CmdSave.Enabled = False
            Me.CmdEnd.Enabled = True
            'データ入力モードを「False」にセット
            blnEditMode = False
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.subClear", Err.Description, "")
        End Try

    End Sub

    '#########################################################################
    '
    '   システム名：DTS-A ディジタル式運行記録計 利用者ソフト
    '   関 数 名：FncIns_Chk()
    '   機    能：グリッドデータ追加時の整合性チェック
    '   返    値：True 処理終了　False 未処理終了
    '   備    考：
    '
    '#########################################################################
    Private Function FncIns_Chk() As Boolean
        Dim ret As Integer = 0
        Dim strMsgId1, strErrorMessage As String
        Dim strValue As String = ""
        Dim intRow As Integer
        Dim intItem As Integer

        strErrorMessage = ""
        strMsgId1 = ""
        intRow = 0
        intItem = 0
        Try
            ' Returns True only when every check passes. Each failure shows its message through
            ' FncReadErrMsg, focuses the failing box and exits with False. Values that pass are
            ' written back trimmed into their boxes, so cmdAdd_Click reads normalized text.
            FncIns_Chk = False
            '******************************************************************************************************
            '   乗務員コード
            '******************************************************************************************************
            For intItem = 1 To 5 Step 1
                If intItem = 1 Then '乗務員コード()  
                    ' 数値判定
                    If IsNumeric(Me.TxtCrewCode.Text.Trim) = False Then
                        CLS99999.FncReadErrMsg("00018", strErrorMessage)
                        Me.TxtCrewCode.Focus()
                        Exit Function
                    ElseIf (InStr(Me.TxtCrewCode.Text.Trim, "+") <> 0) Or (InStr(Me.TxtCrewCode.Text.Trim, "-") <> 0) Or _
                            (InStr(Me.TxtCrewCode.Text.Trim, ".") <> 0) Then
                        CLS99999.FncReadErrMsg("00018", strErrorMessage)
                        Me.TxtCrewCode.Focus()
                        Exit Function
                        ' 0判定
                    ElseIf Me.TxtCrewCode.Text.Trim = 0 Then
                        CLS99999.FncReadErrMsg("00023", strErrorMessage)
                        Me.TxtCrewCode.Focus()
                        Exit Function
                    Else
                        ' A digit string too large for a Long passes IsNumeric but makes CLng
                        ' raise. The catch block reports it, and the function returns the False
                        ' set at its start.
                        Me.TxtCrewCode.Text = CStr(CLng(Me.TxtCrewCode.Text))
                    End If
                End If

                Select Case intItem
                    Case 1
                        strValue = Me.TxtCrewCode.Text.Trim '乗務員コード(数字)
                        ' The code is passed with a length of 8 and a final argument of 1, while
                        ' the text fields pass 0 there. Only the belong field, item 5, passes True
                        ' as the second argument.
                        ret = CLS99999.FncTextChk(strValue, False, 8, 1, strErrorMessage) '数値判定
                    Case 2
                        strValue = Me.TxtCrewName.Text.Trim  '乗務員名(全角)
                        ret = CLS99999.FncTextChk(strValue, False, 16, 0, strErrorMessage) '桁数判定
                    Case 3
                        strValue = Me.TxtCrewNameKana.Text.Trim '乗務員カナ
                        ret = CLS99999.FncTextChk(strValue, False, 32, 0, strErrorMessage) '桁数判定
                    Case 5
                        strValue = Me.TxtBelongName.Text.Trim '所属
                        ret = CLS99999.FncTextChk(strValue, True, 32, 0, strErrorMessage) '桁数判定
                End Select
                'OKの場合
                If ret = 0 Then
                    Select Case intItem
                        Case 1
                            Me.TxtCrewCode.Text = strValue
                        Case 2
                            Me.TxtCrewName.Text = strValue
                        Case 3
                            Me.TxtCrewNameKana.Text = strValue
                        Case 5
                            Me.TxtBelongName.Text = strValue
                    End Select
                Else
                    Select Case ret
                        Case -1
                            strMsgId1 = "00009"  'エラーメッセージ　桁数エラー
                        Case -2
                            strMsgId1 = "00012"  'エラーメッセージ　全角文字入力
                        Case -3
                            strMsgId1 = "00004"  'エラーメッセージ　　入力無効
                        Case -4
                            strMsgId1 = "00019"  'エラーメッセージ　　カナ以外
                    End Select
                    CLS99999.FncReadErrMsg(strMsgId1, strErrorMessage)
                    'NGの場合は該当項目にフォーカスをセットして次の処理へ移行
                    Select Case intItem
                        Case 1
                            Me.TxtCrewCode.Focus()
                        Case 2
                            Me.TxtCrewName.Focus()
                        Case 3
                            Me.TxtCrewNameKana.Focus()
                        Case 5
                            Me.TxtBelongName.Focus()
                    End Select
                    Exit Function
                End If
            Next

            ' Rows.Count includes the header row, so this allows at most 10000 crew rows. With
            ' 10000 data rows, Rows.Count is 10001 and the add is refused with 00007.
            If Me.FlxCrew.Rows.Count > 10000 Then
                Call CLS99999.FncReadErrMsg("00007", strErrorMessage)
                Me.TxtCrewCode.Focus()
                Exit Function
            End If
            '******************************************************************************************************
            '   機能： 　キー重複チェック
            '******************************************************************************************************
            For intRow = 1 To Me.FlxCrew.Rows.Count - 1 Step 1
                If Me.TxtCrewCode.Text.Trim = Me.FlxCrew.GetData(intRow, 0).ToString.Trim Then
                    CLS99999.FncReadErrMsg("00008", strErrorMessage)
                    Me.TxtCrewCode.Focus()
                    Exit Function
                End If
            Next
            FncIns_Chk = True
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.FncIns_Chk", Err.Description, "")
        End Try
    End Function

    '#########################################################################
    '
    '   システム名：DTS-A ディジタル式運行記録計 利用者ソフト
    '   関 数 名：FncFlx_chk()
    '   機    能：グリッドデータの整合性チェック
    '   返    値：True 処理終了　False 未処理終了
    '   備    考：
    '
    '#########################################################################
    Private Function FncFlx_chk() As Boolean
        Dim ret As Integer = 0
        Dim strMsgId1, strErrorMessage As String
        Dim strValue As String = ""
        Dim intRow As Integer
        Dim intCol As Integer

        strErrorMessage = ""
        strMsgId1 = ""
        intRow = 0
        intCol = 0
        Try
            ' Walks every data row, columns 1 to 4, trims each cell and writes the trimmed value
            ' back. The first failing cell shows its message, becomes the current grid cell and
            ' makes the function return False. Column 0, the crew code, is not checked again here.
            FncFlx_chk = False
            '******************************************************************************************************
            '   チェックロジック
            '******************************************************************************************************
            For intRow = 1 To Me.FlxCrew.Rows.Count - 1 Step 1
                For intCol = 1 To 4 Step 1
                    '******************************************************************************************************
                    '   前後のスペース除去
                    '******************************************************************************************************
                    strValue = Me.FlxCrew.GetData(intRow, intCol).Trim.ToString

                    ' Column 3, the admin, has no case, so ret keeps the 0 from column 2 and its
                    ' trimmed value is written back. This turns the single-space blank entry of
                    ' the grid list into "", which GetAdminCd then stores as "0".
                    Select Case intCol
                        Case 1  '乗務員名(全角)
                            ret = CLS99999.FncTextChk(strValue, False, 16, 0, strErrorMessage) '桁数判定
                        Case 2  '乗務員カナ
                            ret = CLS99999.FncTextChk(strValue, False, 32, 0, strErrorMessage) '桁数判定
                        Case 4  '所属
                            ret = CLS99999.FncTextChk(strValue, True, 32, 0, strErrorMessage) '桁数判定
                    End Select

                    'OKの場合
                    If ret = 0 Then
                        Me.FlxCrew.SetData(intRow, intCol, strValue)
                    Else
                        Select Case ret
                            Case -1
                                strMsgId1 = "00009"  'エラーメッセージ　桁数エラー
                            Case -2
                                strMsgId1 = "00012"  'エラーメッセージ　全角文字入力
                            Case -3
                                strMsgId1 = "00004"  'エラーメッセージ　　入力無効
                            Case -4
                                strMsgId1 = "00019"  'エラーメッセージ　　カナ以外
                        End Select
                        CLS99999.FncReadErrMsg(strMsgId1, strErrorMessage)
                        'NGの場合は該当項目にフォーカスをセットして処理終了
                        Me.FlxCrew.Row = intRow
                        Me.FlxCrew.Col = intCol
                        Me.FlxCrew.Select()
                        Exit Function
                    End If

                Next
            Next
            '******************************************************************************************************

            FncFlx_chk = True

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.FncFlx_chk", Err.Description, "")
        End Try
    End Function

    '#########################################################################
    '
    '   システム名：DTS-A ディジタル式運行記録計 利用者ソフト
    '   関 数 名：FncFlxToDataSet()
    '   機    能：データセットへデータセット
    '   返    値：True 処理終了　False 未処理終了
    '   備    考：
    '
    '#########################################################################
    Private Function FncFlxToDataSet() As Boolean

        Dim intRow As Integer = 0
        Try
            ' Rebuilds CLS99999.gdtCrew from scratch in grid order: grid row n fills table row n -
            ' 1, because grid row 0 is the header. Column 3 goes back from a display name to a
            ' code through GetAdminCd; the other columns are copied as text. Both callers run
            ' FncFlx_chk before this, so the trimmed values are the ones stored.
            FncFlxToDataSet = False
            'データセットをクリア
            CLS99999.gdtCrew.Clear()

            For intRow = 1 To Me.FlxCrew.Rows.Count - 1 Step 1
                CLS99999.gdtCrew.Rows.Add()
                CLS99999.gdtCrew(intRow - 1).JyoumuinCd = Me.FlxCrew.GetData(intRow, 0).ToString
                CLS99999.gdtCrew(intRow - 1).JyoumuinNm = Me.FlxCrew.GetData(intRow, 1).ToString
                CLS99999.gdtCrew(intRow - 1).JyoumuinNmH = Me.FlxCrew.GetData(intRow, 2).ToString
                CLS99999.gdtCrew(intRow - 1).KanrisyaCd = GetAdminCd(Me.FlxCrew.GetData(intRow, 3).ToString)  '管理者コード取得
                CLS99999.gdtCrew(intRow - 1).Syozoku = Me.FlxCrew.GetData(intRow, 4).ToString
                CLS99999.gdtCrew(intRow - 1).Kanrisya = Me.FlxCrew.GetData(intRow, 5).ToString
            Next
            FncFlxToDataSet = True

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.FncFlxToDataSet", Err.Description, "")
        End Try
    End Function
#End Region

#Region "コマンドボタンイベント処理プロシージャ"
    '#########################################################################
    '
    '   システム名：DTS-A ディジタル式運行記録計 利用者ソフト
    '   関 数 名：cmdEnd_Click()
    '   機    能：戻るボタン押下時の処理
    '   返    値：なし
    '   備    考：
    '
    '#########################################################################
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEnd.Click
        ' Closing goes through DigiV00700F_FormClosing, which asks whether to save while CmdSave
        ' is enabled.
        Try
            '******************************************************************************************************
            '   本フォームを閉じる
            '******************************************************************************************************
            Me.Close()
            '******************************************************************************************************
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.cmdEnd_Click", Err.Description, "")
        End Try
    End Sub
    '#########################################################################
    '
    '   システム名：DTS-A ディジタル式運行記録計 利用者ソフト
    '   関 数 名：cmdAdd_Click()
    '   機    能：追加ボタン押下時の処理
    '   返    値：なし
    '
    '#########################################################################
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        ' The steps run in order: validate, trim, append a grid row, clear the entry boxes, then
        ' update the controls. A failed check leaves the boxes as typed, so the user can correct
        ' them.
        Try
            '******************************************************************************************************
            '   グリッドデータ追加時の整合性チェック
            '******************************************************************************************************
            If FncIns_Chk() = False Then Exit Sub

            '******************************************************************************************************
            '   前後空白除去
            '******************************************************************************************************
            Me.TxtCrewCode.Text = Me.TxtCrewCode.Text.Trim
            Me.TxtCrewName.Text = Me.TxtCrewName.Text.Trim
            Me.TxtCrewNameKana.Text = Me.TxtCrewNameKana.Text.Trim
            Me.TxtBelongName.Text = Me.TxtBelongName.Text.Trim
            '******************************************************************************************************
            '   項目値をグリッドへセット
            '******************************************************************************************************
            Me.FlxCrew.Rows.Add()

            Me.FlxCrew.SetData(Me.FlxCrew.Rows.Count - 1, 0, Me.TxtCrewCode.Text.Trim)
            Me.FlxCrew.SetData(Me.FlxCrew.Rows.Count - 1, 1, Me.TxtCrewName.Text.Trim)
            Me.FlxCrew.SetData(Me.FlxCrew.Rows.Count - 1, 2, Me.TxtCrewNameKana.Text.Trim)
            ' AddAdminToGrid turns the combo index into a name. Index 0 is the leading empty item
            ' and gives "", and index k gives strAdminNm(k - 1). With names 1 and 3 configured,
            ' index 2 gives name3.
            Me.FlxCrew.SetData(Me.FlxCrew.Rows.Count - 1, 3, AddAdminToGrid(Me.cmbAdmin.SelectedIndex))
            Me.FlxCrew.SetData(Me.FlxCrew.Rows.Count - 1, 4, Me.TxtBelongName.Text.Trim)
            ' Column 5 gets the same CLS99999.gIntKanriNo that FlxCrew_ChangeEdit writes into
            ' edited rows.
            Me.FlxCrew.SetData(Me.FlxCrew.Rows.Count - 1, 5, CLS99999.gIntKanriNo)

            '******************************************************************************************************
            '   入力項目クリア
            '******************************************************************************************************
            Me.TxtCrewCode.Text = ""
            ' Clearing the boxes fires SubMeisai_TextChanged, which already disables CmdAdd. It is
            ' also set explicitly below.
            Me.TxtCrewName.Text = ""
            Me.TxtCrewNameKana.Text = ""
            Me.cmbAdmin.Text = ""
            Me.TxtBelongName.Text = ""
            '******************************************************************************************************
            '   グリッドコントロール、ボタンコントロールの使用可否設定
            '******************************************************************************************************
            If Me.FlxCrew.Enabled = False Then
                ' The grid may have been disabled by an empty load or by deleting the last row.
                ' Adding a row brings it back.
                Me.FlxCrew.Enabled = True
            End If

            Me.CmdAdd.Enabled = False
            Me.CmdDelete.Enabled = True
            ' Enabling Save marks the list as unsaved, so closing now asks first.
            Me.CmdSave.Enabled = True

            '******************************************************************************************************
            '   追加した乗務員の先頭項目へカーソルを戻す
            '******************************************************************************************************
            Me.FlxCrew.Col = 0
            ' Focus goes to the code cell of the row just appended. That row is the last one
            ' because the grid is not re-sorted here.
            Me.FlxCrew.Row = Me.FlxCrew.Rows.Count - 1
            Me.FlxCrew.Select()
            '******************************************************************************************************
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.cmdAdd_Click", Err.Description, "")
        End Try
    End Sub

    '#########################################################################
    '
    '   システム名：DTS-A ディジタル式運行記録計 利用者ソフト
    '   関 数 名：cmdDelete_Click()
    '   機    能：削除ボタン押下時の処理
    '   返    値：なし
    '   備    考：
    '
    '#########################################################################
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        Dim strErrorMessage As String = ""
        Try
            ' Row 0 is the header and -1 means no current row, so only a data row can be removed.
            ' Save is enabled only when the user confirms.
            If Me.FlxCrew.Row >= 1 Then
                '******************************************************************************************************
                '   メッセージ「選択した乗務員データを削除します。よろしいですか？」（00006）表示
                '******************************************************************************************************
                If CLS99999.FncReadErrMsg("00006", strErrorMessage) = vbYes Then
                    '******************************************************************************************************
                    '   カーソルのある行の乗務員データを削除
                    '******************************************************************************************************
                    Me.FlxCrew.Rows.Remove(Me.FlxCrew.Row)
                    If CmdSave.Enabled = False Then
                        CmdSave.Enabled = True
                    End If

                End If
                '******************************************************************************************************
                '   メッセージが「いいえ」（7）の場合、以降の処理は行わない
                '******************************************************************************************************
                '   グリッドに乗務員データがなくなった場合、
                '******************************************************************************************************
                If Me.FlxCrew.Rows.Count <= 1 Then
                    '******************************************************************************************************
                    '   削除ボタン、グリッドコントロールを使用不可にする
                    '******************************************************************************************************
                    Me.CmdDelete.Enabled = False
                    ' With only the header left, Delete and the grid are disabled, as on an empty
                    ' load. cmdAdd_Click turns both back on.
                    Me.FlxCrew.Enabled = False
                    '******************************************************************************************************
                    '   乗務員コードへフォーカスを移動
                    '******************************************************************************************************
                    Me.TxtCrewCode.Focus()
                Else
                    '******************************************************************************************************
                    '   初期カーソル位置設定
                    '******************************************************************************************************
                    Me.FlxCrew.Select()
                End If
            End If
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.cmdDelete_Click", Err.Description, "")
        End Try
    End Sub

    '#########################################################################
    '
    '   システム名：DTS-A ディジタル式運行記録計 利用者ソフト
    '   関 数 名：cmdSave_Click()
    '   機    能：保存ボタン押下時の処理
    '   返    値：なし
    '   備    考：
    '
    '#########################################################################
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim strErrorMessage As String = ""

        Try
            '******************************************************************************************************
            '   データ入力モードが「True」の時（グリッド入力中）は一旦入力モードを開放
            '******************************************************************************************************
            If blnEditMode = True Then
                ' FinishEditing commits the value still being typed into a cell, so FncFlx_chk and
                ' the copy into the table see it.
                Me.FlxCrew.FinishEditing()
            End If
            '******************************************************************************************************
            '   グリッドデータの整合性チェック
            '******************************************************************************************************
            If FncFlx_chk() = False Then Exit Sub
            '******************************************************************************************************
            '   乗務員マスタファイルへフレックスデーター書込
            '******************************************************************************************************
            If FncFlxToDataSet() Then
                ' Save is disabled only after the file write succeeds. Any failed step leaves it
                ' enabled, so closing still asks.
                If CLS99999.FncMasterDataTableToText(CLS99999.grFileName.StrCrewMasterFile, strErrorMessage) Then
                    '******************************************************************************************************
                    '   保存ボタン=使用不可
                    '******************************************************************************************************
                    Me.CmdSave.Enabled = False
                    '******************************************************************************************************
                    '   コントロールの使用可否状態により次の処理を行う
                    '******************************************************************************************************
                    If Me.FlxCrew.Enabled = False Then
                        '******************************************************************************************************
                        '   「乗務員コード」へフォーカスをセットして処理終了
                        '******************************************************************************************************
                        Me.TxtCrewCode.Focus()
                    Else
                        '******************************************************************************************************
                        '   グリッドへフォーカスをセットして処理終了
                        '******************************************************************************************************
                        Me.FlxCrew.Row = 1
                        ' After a successful save, the cursor goes to the code cell of the first
                        ' data row.
                        Me.FlxCrew.Col = 0
                        Me.FlxCrew.Select()
                        '******************************************************************************************************
                    End If
                    '******************************************************************************************************
                End If
            End If
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.cmdSave_Click", Err.Description, "")
        End Try
    End Sub
#End Region

    '###########################################################################################################################################################################
    Private Sub TimSize_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimSize.Tick
        Try
            ' Each tick clamps the form height to the primary screen's working area, kept within
            ' 738 to 768 pixels. Example: a 900-pixel work area gives 768, 720 gives 738, and 750
            ' is used as it is.
            Dim r As Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea

            If r.Height > 768 Then
                Me.Height = 768
            ElseIf r.Height < 738 Then
                Me.Height = 738
            Else
                Me.Height = r.Height
            End If
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00100F.TimSize_Tick", Err.Description, "")
        End Try

    End Sub
    '###########################################################################################################################################################################
    Private Sub GetAdminNm()
        Dim i As Integer
        Try
            ' With the example arrays {name1, name3, empty}, this builds " |name1|name3". The
            ' first entry is a single space standing for no administrator, followed by each
            ' configured name in array order; the spare last slot is left out.
            strItem = ""
            If strAdminNm.Length > 1 Then
                For i = 0 To strAdminNm.Length - 2 Step 1
                    If strItem <> "" Then
                        strItem = strItem & "|" & strAdminNm(i)
                    Else
                        strItem = " " & "|" & strAdminNm(i)
                    End If
                Next
            End If

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.GetAdminNm", Err.Description, "")
        End Try
    End Sub

    Private Sub Sub_add_cmbAdmin()
        Dim i As Integer
        Try
            ' Items are "" followed by each configured name in array order, so item index k (k >=
            ' 1) matches strAdminNm(k - 1), which AddAdminToGrid relies on. With no configured
            ' name, the combo stays empty.
            cmbAdmin.Items.Clear()
            If strAdminNm.Length > 1 Then
                cmbAdmin.Items.Add("")
                For i = 0 To strAdminNm.Length - 2 Step 1
                    cmbAdmin.Items.Add(strAdminNm(i))
                Next
            End If

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.Sub_add_cmbAdmin", Err.Description, "")
        End Try

    End Sub

    ''' <summary>
    ''' Maps a stored code to its display name for column 3. Any code whose CDbl value is 0, such as
    ''' "0" or "00", gives "". A code not found in strAdminCd also gives "": for example "01" passes
    ''' CDbl but does not equal "1" as a string. With no administrator configured, every code gives
    ''' "". A non-numeric code makes CDbl raise, and the catch leaves "".
    ''' </summary>
    Private Function GetAdminGrid(ByVal AdminCd As String) As String
        Dim i As Integer
        GetAdminGrid = ""
        Try
            If strAdminNm.Length > 1 Then
                If CDbl(AdminCd) = 0 Then
                    GetAdminGrid = ""
                Else
                    For i = 0 To strAdminNm.Length - 2 Step 1
                        If strAdminCd(i) = AdminCd Then
                            GetAdminGrid = strAdminNm(i)
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.GetAdminGrid", Err.Description, "")
        End Try

    End Function

    ''' <summary>
    ''' Reverse of GetAdminGrid, used by FncFlxToDataSet. An empty name gives "0", a configured name
    ''' gives its code, and an unknown name gives "". With no administrator configured, it returns
    ''' "" for every input, not "0". The loop does not stop at a match, so if two settings hold the
    ''' same trimmed name, the later code wins: names 2 and 5 both set to "A" give "5".
    ''' </summary>
    Private Function GetAdminCd(ByVal pAdminNm As String) As String
        Dim i As Integer
        GetAdminCd = ""
        Try
            If strAdminNm.Length > 1 Then
                If pAdminNm = "" Then
                    GetAdminCd = "0"
                Else
                    For i = 0 To strAdminNm.Length - 2 Step 1
                        If pAdminNm = strAdminNm(i) Then
                            GetAdminCd = strAdminCd(i)
                        End If
                    Next
                End If

            End If

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.GetAdminCd", Err.Description, "")
        End Try
    End Function
    '******************************************************************************************************************************************************************************************
    Private Function AddAdminToGrid(ByVal pIndex As Integer) As String
        Dim i As Integer = 0
        ' An index below 1 gives "": this covers the leading empty item, and -1 when nothing is
        ' selected or the text was typed. Otherwise the name at pIndex - 1 is returned. An index
        ' past the configured names matches no slot and also gives "".
        AddAdminToGrid = ""
        Try
            For i = 0 To strAdminNm.Length - 1 Step 1
                If pIndex < 1 Then
                    AddAdminToGrid = ""
                End If
                If i = pIndex - 1 Then
                    AddAdminToGrid = strAdminNm(i)
                End If
            Next

        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00700F.AddAdminToGrid", Err.Description, "")
        End Try
    End Function


    ''' <summary>
    ''' Enter (character 13) moves focus forward to the next tab stop. It includes controls inside
    ''' nested containers and wraps past the last one, so Enter moves through the entry boxes and
    ''' cmbAdmin the way Tab does.
    ''' </summary>
    Private Sub Enter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbAdmin.KeyPress, TxtBelongName.KeyPress, TxtCrewCode.KeyPress, TxtCrewName.KeyPress, TxtCrewNameKana.KeyPress
        If Convert.ToInt32(e.KeyChar) = 13 Then ' 13：Enterキーが押されたとき
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

End Class

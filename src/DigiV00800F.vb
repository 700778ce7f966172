Option Strict Off
Option Explicit On

Imports System.Text
Imports D1DigiUserSoft.submain

Public Class DigiV00800F
#Region "変数宣言"
    ''' <summary>
    ''' True from FlxCar_StartEdit until FlxCar_ValidateEdit. While it is True, the save and close
    ''' paths call FinishEditing first, so the value still in the cell editor is committed and
    ''' checked.
    ''' </summary>
    Private blnEditMode As Boolean
    ''' <summary>
    ''' Snapshot of CmdSave.Enabled taken in FlxCar_StartEdit when a cell edit begins.
    ''' </summary>
    Private blnSaveEnable As Boolean
    ''' <summary>
    ''' Text of the cell being edited, captured in FlxCar_StartEdit before any change.
    ''' Convert.ToString turns an empty cell into "".
    ''' </summary>
    Private strRecordInput As String = ""

    '=========START 2005/10/04 欠2-1
    ''一部テキストボックスのテキストが変更されているかを保持する変数
    Private blnTextChange As Boolean = True
    '=========END 2005/10/04 欠2-1
#End Region

    Private lRowNum As Integer

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    '[ Function Procedure ]****************************************************************
    ' 機能     :フォーム終了時イベント処理
    ' 返り値   :なし
    ' 機能説明  : 未保存の変更がある場合、保存するかを確認して保存する
    '
    ' 備考     :2005.02.02
    '***************************************************************************************
    Private Sub DigiV00800F_FormClosing(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                    Handles MyBase.FormClosing
        Dim iRtnCD As Integer
        Dim strMSG As String = ""

        ' The prompt is only shown while CmdSave is enabled, that is, while changes have not been
        ' written. Otherwise the form closes with nothing saved and nothing asked.
        iRtnCD = 0

        'データ変更時に保存していない場合、保存するかのメッセージ表示
        If Me.CmdSave.Enabled = True Then
            ' The return value of FncReadErrMsg is handled as a dialog result. No closes without
            ' saving, Cancel keeps the form open, and Yes falls through to the save chain. Any
            ' other value closes without saving.
            iRtnCD = CLS99999.FncReadErrMsg("00001", strMSG)
            Select Case iRtnCD
                Case vbNo
                    Exit Sub
                Case vbCancel
                    e.Cancel = True
                    Exit Sub
                Case vbYes
                Case Else
                    Exit Sub
            End Select

            'データグリッド編集中の場合
            If blnEditMode = True Then
                ' Commits the open cell editor, so FncFlx_chk and FncFlxToDataSet see the typed
                ' value rather than the old cell content.
                FlxCar.FinishEditing()
            End If

            '終了処理
            If FncFlx_chk() = False Then
                ' A failed grid check keeps the form open. FncFlx_chk has already shown the
                ' message and placed the caret on the bad cell.
                e.Cancel = True
                Exit Sub
            End If

            'dataset用データセット作成
            If Me.FncFlxToDataSet() = True Then
                'データセットデータをテキストファイルにはき出し
                Call CLS99999.FncMasterDataTableToText(CLS99999.grFileName.StrCarMasterFile, strMSG)
            Else
                ' If copying the grid into gdtCar throws, the close is cancelled and the text file
                ' is not written.
                e.Cancel = True
                Exit Sub
            End If

        End If
Ending:
    End Sub


    '機能        : フォームロードイベント処理
    '返り値      : なし

    '機能説明: フォームのロード時に画面クリアをする。

    '備考        : 

    '履歴        : 2005.04.01

    '----------------------------------------------------------------------
    Private Sub DigiV00800F_Load(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                                 Handles MyBase.Load
        Dim i As Integer
        Dim strMsg As String = ""
        Dim dtvReadData As DataView


        dtvReadData = New DataView


        ' Order matters here. subClear empties the grid and sets the buttons, FlxCarInformation
        ' defines the two columns, and only then are the rows filled. Filling before the column
        ' setup would put data into an unformatted grid.
        Try
            '初期設定
            '画面ミュー制御
            Call CLS99999.FncFormCtlMuteSet(Me, strMsg)

            '画面初期化
            Call subClear()

            'グリッド設定
            Call FlxCarInformation()


            'ボタン強調設定
            LblTitle_CarID.Font = New Font(LblTitle_CarID.Font.Name, _
                                            LblTitle_CarID.Font.Size, _
                                            FontStyle.Bold)

            LblTitle_CarName.Font = New Font(LblTitle_CarName.Font.Name, _
                                              LblTitle_CarName.Font.Size, _
                                              FontStyle.Bold)
            ' Each button font is rebuilt with the same name and size but a bold style. The labels
            ' above get the same treatment.
            CmdAdd.Font = New Font(CmdAdd.Font.Name, _
                                    CmdAdd.Font.Size, _
                                    FontStyle.Bold)

            CmdDelete.Font = New Font(CmdDelete.Font.Name, _
                                       CmdDelete.Font.Size, _
                                       FontStyle.Bold)

            CmdSave.Font = New Font(CmdSave.Font.Name, _
                                     CmdSave.Font.Size, _
                                     FontStyle.Bold)

            CmdEnd.Font = New Font(CmdEnd.Font.Name, _
                                    CmdEnd.Font.Size, _
                                    FontStyle.Bold)

            '車両マスタテーブルに取得データがある場合は、取得データを表示する
            If CLS99999.gdtCar.Count > 0 Then
                ' Appends one grid row per gdtCar row and writes to the last row. Row 0 holds the
                ' captions, so gdtCar(0) lands in grid row 1, gdtCar(1) in row 2, and so on.
                For i = 0 To CLS99999.gdtCar.Count - 1
                    FlxCar.Rows.Add()
                    FlxCar.SetData(FlxCar.Rows.Count - 1, 0, CLS99999.gdtCar(i).SyaryoNo.ToString)
                    FlxCar.SetData(FlxCar.Rows.Count - 1, 1, CLS99999.gdtCar(i).SyaryoNm)

                    dtvReadData.RowFilter = "SyaryoNo=" & CLS99999.gdtCar(i).SyaryoNo.ToString
                Next
                ' データソート
                FlxCar.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 0)
                'キャレットポジション
                FlxCar.Row = 1
                ' After the ascending sort on column 0 (typed Int32, so 2 sorts before 10), the
                ' caret is placed on the first data row, which holds the smallest number.
                FlxCar.Col = 0

                'フォーカスセット
                FlxCar.Select()
            Else
                '車両マスタテーブルに取得データがなければ追加ボタンへ移る。
                CmdDelete.Enabled = False
                ' With no stored rows there is nothing to delete or edit. The grid and the Delete
                ' button are disabled and focus goes to the number box, so the first entry is
                ' typed there.
                FlxCar.Enabled = False
                TxtCarID.Select()

            End If

            ' Reset after filling, so a freshly loaded list counts as unchanged and closing
            ' straight away does not prompt.
            CmdSave.Enabled = False

        Catch ex As Exception
            ' Every handler in this form reports exceptions the same way: the method name and
            ' Err.Description are passed to FncRebootErrMsg, and the handler then returns
            ' normally.
            Call CLS99999.FncRebootErrMsg( _
                        "DigiV00800F.DigiV00800F_Load", _
                          Err.Description, _
                          "")


        End Try

        Exit Sub

    End Sub

    '機能    : タイマーイベント処理

    '返り値  : なし

    '機能説明: 画像位置調整

    '備考    : 

    '履歴    : 2005.04.25

    '----------------------------------------------------------------------------

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Try

            ' Fits the form height to the primary screen's working area, clamped to 738..768. For
            ' example, a 1040-pixel area gives 768, a 700-pixel area gives 738, and a 750-pixel
            ' area gives 750. The clamp is reapplied on every tick.
            Dim rect As Rectangle = Screen.PrimaryScreen.WorkingArea
            If rect.Height > 768 Then
                Me.Height = 768
            ElseIf rect.Height < 738 Then
                Me.Height = 738
            Else
                Me.Height = rect.Height
            End If

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                        "DigiV00800F.Timer1_Tick", _
                          Err.Description, _
                          "")

        End Try
    End Sub

    '機能        : 数値の最大値、最小値制限フォーマット

    '返り値      : 制限後の数値文字列

    '機能説明    : 渡された文字列を最大値、最小値の範囲内で制限する

    '備考        : 

    '引き数      : numberString As String(文字列型：フォーマットを行う文字列（必須）
    '              maxNumber    As Double(最大値)
    '              minNumber    As Double(最小値)

    '履歴        : 2005.04.11

    '----------------------------------------------------------------------
    Private Function MaxMinNumber(ByVal numberString As String, _
                                          ByVal maxNumber As Double, _
                                          ByVal minNumber As Double) As String
        ' Returns the input text unchanged when it lies within the limits.
        Dim result As String

        ' Trace with maxNumber 100 and minNumber 0: "150" gives "100", "-5" gives "0", "-50" gives
        ' "" because the -40 test comes first, " " gives "", and "42" stays "42".
        result = numberString

        Try
            '何も入力されていない場合、処理を抜ける

            If Trim(numberString) = "" Then
                result = ""
                GoTo Finish
            End If

            '数値以外は除く -40 以下か判断

            If Convert.ToDouble(numberString) < -40 Then
                result = ""
                GoTo Finish
            ElseIf Convert.ToDouble(numberString) > maxNumber Then
                result = Convert.ToString(maxNumber)
                GoTo Finish
            ElseIf Convert.ToDouble(numberString) < minNumber Then
                result = Convert.ToString(minNumber)
                GoTo Finish
            End If
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                       "DigiV00800F.MaxMinNumber", _
                         Err.Description, _
                         "")

        End Try
Finish:
        Return result
    End Function

    '機能        : 数値のフォーマット（小数点隔離コード用）

    '返り値      : フォーマット後の数値文字列

    '機能説明    : 渡された文字列をフォーマットする

    '備考        : 0～1の間は小数点第一位までフォーマットしない

    '引き数      : numberString As String(文字列型：フォーマットを行う文字列（必須）

    '履歴        : 2005.04.11

    '----------------------------------------------------------------------
    Private Function FormatNumber(ByVal numberString As String) As String
        Dim result As String

        ' Result starts as the input text, so the same text comes back if conversion throws and
        ' the catch runs.
        result = numberString

        Try

            ' Values below -40 become "". Zero becomes "0.0" before the range test below.
            If Convert.ToDouble(numberString) < -40 Then
                result = ""
                GoTo Finish
            End If

            If Convert.ToDouble(numberString) = 0 Then
                result = "0.0"
                GoTo Finish
            End If

            '小数点隔離文字が「.」の時
            If Convert.ToDouble(numberString) > 0 And Convert.ToDouble(numberString) < 1 Then
                ' Values strictly between 0 and 1 keep all their digits, so "0.25" stays "0.25".
                ' Everything else gets one decimal place: "12.34" gives "12.3", "5" gives "5.0"
                ' and "-3" gives "-3.0".
                result = Convert.ToString(Convert.ToDouble(numberString))
            Else
                result = Format(Convert.ToDouble(numberString), "######0.0")
            End If

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                     "DigiV00800F.FormatNumber", _
                       Err.Description, _
                       "")

        End Try
Finish:
        Return result
    End Function

    '機能        : 一覧画面表示用変数クリア

    '返り値      : なし

    '機能説明    : 一覧画面表示時で使うグリッドの０行目以外をクリアする

    '備考        : 

    '引き数      : 

    '履歴        : 2005.03.03 : 1.00

    '----------------------------------------------------------------------
    Private Sub FlxEtcClear()
        Dim iCnt As Integer

        'グリッドクリア処理
        iCnt = 0

        ' Removes row 1 repeatedly. The loop end is evaluated once, so with 4 rows it runs 3 times
        ' and leaves only the caption row 0.
        If FlxCar.Rows.Count > 1 Then
            For iCnt = 1 To FlxCar.Rows.Count - 1
                FlxCar.Rows.Remove(1)
            Next
        End If

    End Sub

    '機能    : 画面クリア処理

    '返り値  : なし

    '機能説明: 全項目のクリア処理及び、ボタン、グリッドの制御

    '備考    : 

    '履歴    : 2005.04.01

    '----------------------------------------------------------------------------
    Private Sub subClear()
        TxtCarID.Text = ""
        TxtCarName.Text = ""
        Try

            '車 両 番 号
            TxtCarID.Text = ""
            '車 両 名
            TxtCarName.Text = ""

            ' Data rows are removed first. Clear with UserData then resets per-cell user data on
            ' what remains, and the caption row survives both steps.
            Call FlxEtcClear()

            'フレックスグリッドクリア
            FlxCar.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)

            ' Baseline control state. Add stays off until both text boxes have text
            ' (SubMeisai_TextChanged), and Save is off so the cleared form is not treated as
            ' unsaved. Load overrides the Delete button and the grid when there are no rows.
            FlxCar.Enabled = True
            CmdAdd.Enabled = False
            CmdDelete.Enabled = True
            CmdSave.Enabled = False
            CmdEnd.Enabled = True
            blnEditMode = False
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                        "DigiV00800F.subClear", _
                          Err.Description, _
                          "")

        End Try

    End Sub

    '機能        : 車両情報データグリッドフォーマット処理

    '返り値      : なし

    '機能説明    : 

    '備考        : 

    '履歴        : 2005.03.23 - 車両情報データグリッドフォーマット新規追加

    'End-H
    '----------------------------------------------------------------------
    Private Sub FlxCarInformation()
        ' SubOtherMuteSet fills FlxCar_ColumnHead by reference before the Try. An exception there
        ' goes to the caller's handler rather than the one below.
        Dim strMSG As String = ""
        Dim cnt As Integer

        'カラムキャプション設定用配列
        Dim FlxCar_ColumnHead() As String

        'カラムキャプション設定文字列作成処理
        Call CLS99999.SubOtherMuteSet(Me.Name, 1, 50, FlxCar_ColumnHead, strMSG)
        Try

            '車両情報カラム情報設定
            '列数設定
            FlxCar.Cols.Count = 2
            ' No fixed column, so both columns are editable data. Column 0 is typed Int32, which
            ' makes sorting numeric and causes entered text to be stored as a number.
            FlxCar.Cols.Fixed = 0

            FlxCar.ScrollBars = ScrollBars.Both
            '車両番号
            FlxCar.Cols.Item(0).Caption = FlxCar_ColumnHead(0)
            FlxCar.Cols.Item(0).Width = 80
            FlxCar.Cols(0).DataType = GetType(System.Int32)
            '車両名
            FlxCar.Cols.Item(1).Caption = FlxCar_ColumnHead(1)
            FlxCar.Cols.Item(1).Width = 180
            FlxCar.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

            ' Centres the caption text of both columns. Data alignment of column 1 is set
            ' separately to left-centre above.
            For cnt = 0 To 1
                'デフォルトレイアウト設定
                FlxCar.Cols(cnt).TextAlignFixed = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            Next
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                        "DigiV00800F.FlxCarInformation", _
                          Err.Description, _
                          "")

        End Try

        Exit Sub


    End Sub

    '機能    : 追加時チェック処理

    '返り値  : - 追加処理続行可-(True) 追加処理続行不可-(False)

    '機能説明: 追加処理続行可否を判断し、追加処理可能な場合は同時にデータグリッドへデータを追加する

    '備考    : 

    '履歴    : 2005.04.01

    '----------------------------------------------------------------------------
    Private Function FncIns_Chk() As Boolean
        ' Checks the two text boxes before a row is appended, but does not append it; CmdAdd_Click
        ' does that after a True result. On the first failure it shows a message, focuses the
        ' offending box and returns False.
        Dim i, j As Integer
        Dim iRtnCode As Integer = 0
        Dim lngMaxVal As Integer
        Dim strBuff As String
        Dim strErrcd As String
        Dim strMSG As String
        Dim cnt As Integer


        '初期化
        strBuff = ""
        strMSG = ""
        strErrcd = ""
        i = 0
        lngMaxVal = 0
        j = 0

        ' The result is set to False first, so every early Exit Function and any exception caught
        ' below returns False.
        Try


            '結果初期化
            FncIns_Chk = False

            '入力チェック

            For cnt = 1 To 2

                ' Number field checks, in order. It must be numeric, must contain no "+", "-" or
                ' ".", and must not be zero. For example, "-5" passes IsNumeric but fails the sign
                ' check, "1.0" fails on the dot, "000" fails the zero check, and "007" passes and
                ' is rewritten as "7" by CLng.
                Select Case cnt
                    Case 1
                        '車両番号
                        If Not IsNumeric(TxtCarID.Text.Trim) Then
                            Call CLS99999.FncReadErrMsg("00018", strMSG)
                            TxtCarID.Focus()
                            Exit Function
                        End If

                        '文字チェック
                        If Not (InStr(TxtCarID.Text.Trim, "+") = 0) _
                                Or Not (InStr(TxtCarID.Text.Trim, "-") = 0) _
                                        Or Not (InStr(TxtCarID.Text.Trim, ".") = 0) Then
                            Call CLS99999.FncReadErrMsg("00018", strMSG)
                            TxtCarID.Focus()
                            Exit Function
                        End If

                        ''下限のゼロチェック
                        If CDbl(TxtCarID.Text.Trim) = 0 Then
                            Call CLS99999.FncReadErrMsg("00023", strMSG)
                            TxtCarID.Focus()
                            Exit Function
                        End If

                        '車両番号の前ゼロを削除
                        TxtCarID.Text = CLng(TxtCarID.Text)

                    Case 2
                        ' The name is checked with FncTextChk using 32 as the length argument.
                        ' Codes -1 to -4 map to message codes; any other non-zero code leaves
                        ' strErrcd at its previous value.
                        iRtnCode = CLS99999.FncTextChk(TxtCarName.Text, True, 32, 0, strMSG)

                        If Not iRtnCode = 0 Then
                            Select Case iRtnCode
                                Case -1
                                    strErrcd = "00009"
                                Case -2
                                    strErrcd = "00012"
                                Case -3
                                    strErrcd = "00004"
                                Case -4
                                    strErrcd = "00019"
                            End Select

                            Call CLS99999.FncReadErrMsg(strErrcd, strMSG)
                            TxtCarName.Focus()
                            Exit Function
                        End If

                End Select

                ' Second pass on the trimmed text with the same FncTextChk arguments FncFlx_chk
                ' later applies to grid columns 0 and 1. A field accepted here therefore meets the
                ' same rules at save time.
                Select Case cnt
                    Case 1
                        strBuff = TxtCarID.Text.Trim
                        iRtnCode = CLS99999.FncTextChk(strBuff, False, 8, 1, strMSG)
                    Case 2
                        strBuff = TxtCarName.Text.Trim
                        iRtnCode = CLS99999.FncTextChk(strBuff, False, 32, 0, strMSG)
                End Select

                ' On success the trimmed text is written back to the box, so CmdAdd_Click copies
                ' exactly the checked value.
                If iRtnCode = 0 Then
                    '初期でtexboxに表示する
                    Select Case cnt
                        Case 1
                            TxtCarID.Text = strBuff
                        Case 2
                            TxtCarName.Text = strBuff

                    End Select
                Else

                    Select Case iRtnCode
                        Case -1
                            strErrcd = "00009"
                        Case -2
                            strErrcd = "00012"
                        Case -3
                            strErrcd = "00004"
                        Case -4
                            strErrcd = "00019"
                    End Select


                    ''エラーメッセージを表示する
                    Call CLS99999.FncReadErrMsg(strErrcd, strMSG)

                    Select Case cnt
                        Case 1
                            TxtCarID.Focus()
                        Case 2
                            TxtCarName.Focus()
                        Case Else
                            Exit Function
                    End Select

                    Exit Function

                End If

            Next

            '車両番号-重複チェック
            For i = 1 To FlxCar.Rows.Count - 1
                ' Compares the normalised number against every data row. Leading zeros were
                ' already stripped, so typing "007" when 7 is listed is caught as a duplicate.
                ' Column 0 is Int32, so its ToString gives "7".
                If TxtCarID.Text.Trim = FlxCar.GetData(i, 0).ToString().Trim() Then
                    Call CLS99999.FncReadErrMsg("00008", strMSG)
                    TxtCarID.Focus()
                    Exit Function
                End If
            Next

            '結果セット
            FncIns_Chk = True


            Exit Function


        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                        "DigiV00800F.FncIns_Chk", _
                          Err.Description, _
                          "")

        End Try
    End Function

    '機能        : dataset用データセット作成
    '返り値      : True:OK、False：例外エラー
    '機能説明    : グリッドに表示されている内容をデータセットへセットする
    '備考        : グリッドの情報をデータセットに入力する
    '履歴        : 2005.04.04
    '***************************************************************************************
    Private Function FncFlxToDataSet() As Boolean
        Dim index As Integer = 0

        Try

            FncFlxToDataSet = False

            ' gdtCar is emptied and rebuilt in grid order, so gdtCar(index - 1) corresponds to
            ' grid row index.
            CLS99999.gdtCar.Clear()

            For index = 1 To FlxCar.Rows.Count - 1

                CLS99999.gdtCar.Rows.Add()

                ' An empty or non-numeric cell makes this line throw. The catch then returns False
                ' with gdtCar only partly rebuilt, and callers skip the file write in that case.
                CLS99999.gdtCar(index - 1).SyaryoNo = CDbl(FlxCar.GetData(index, 0).ToString)
                CLS99999.gdtCar(index - 1).SyaryoNm = FlxCar.GetData(index, 1).ToString
            Next

            FncFlxToDataSet = True

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                           "DigiV00800F.FncFlxToDataSet", _
                             Err.Description, _
                             "")

        End Try

    End Function

    '機能    : グリッドに一覧のセットされている内容チェック

    '返り値  : - 処理終了OK-(True) 追加処理続行不可-(False)

    '機能説明: 一覧表示時の内容をチェックします

    '備考    : 

    '履歴    : 2005.04.26

    '----------------------------------------------------------------------------
    Private Function FncFlx_chk() As Boolean

        ' Validates the whole grid before saving: every cell row by row, then duplicate numbers.
        ' It stops at the first problem, showing the message, selecting that cell and returning
        ' False.
        Dim i, j As Integer
        Dim iRtnCode As Integer = 0
        Dim lngMaxVal As Integer
        Dim strBuff As String
        Dim strbuff1 As String
        Dim strErrcd As String
        Dim strMSG As String
        Dim strCaption_G As String
        Dim strCaption_F As String

        Dim FlxCar_ColumnHead() As String

        '初期化
        strBuff = ""
        strMSG = ""
        strErrcd = ""
        i = 0
        j = 0
        lngMaxVal = 0
        strCaption_G = ""
        strCaption_F = ""

        'カラムキャプション設定文字列作成処理
        Call CLS99999.SubOtherMuteSet(Me.Name, 1, 50, FlxCar_ColumnHead, strMSG)

        Try


            '結果初期化
            FncFlx_chk = False
            '車両情報グリッドチェック


            ' 各セルの入力内容をチェックし、エラーがあればエラーメッセージを表示してセルを選択する
            For i = 1 To FlxCar.Rows.Count - 1
                For j = 0 To 1

                    ' Convert.ToString turns an empty cell into "", so empty cells reach
                    ' FncTextChk instead of throwing.
                    strBuff = System.Convert.ToString(FlxCar.GetData(i, j)).Trim()

                    Select Case j
                        Case 0
                            iRtnCode = CLS99999.FncTextChk(strBuff, False, 8, 1, strMSG)
                        Case 1
                            iRtnCode = CLS99999.FncTextChk(strBuff, False, 32, 0, strMSG)
                    End Select

                    ' Each passing cell is overwritten with its trimmed text, so surrounding
                    ' spaces are never copied into gdtCar.
                    If iRtnCode = 0 Then
                        '初期でグリッドに表示する
                        FlxCar.SetData(i, j, strBuff)
                    Else
                        Select Case iRtnCode
                            Case -1
                                strErrcd = "00009"
                            Case -2
                                strErrcd = "00012"
                            Case -3
                                strErrcd = "00004"
                            Case -4
                                '特急番号のときはallzeroエラー
                                If j = 2 Then
                                    strErrcd = "00020"
                                Else
                                    strErrcd = "00019"
                                End If

                        End Select

                        ''エラーメッセージを表示する
                        Call CLS99999.FncReadErrMsg(strErrcd, strMSG)

                        'キャレットポジション変更
                        FlxCar.Row = i
                        ' Moves the caret to the failing cell and focuses the grid, so the user
                        ' lands on the value to correct.
                        FlxCar.Col = j

                        'グリッドにフォーカスセット
                        FlxCar.Select()
                        Exit Function

                    End If
                Next
            Next

            '車両番号-重複チェック
            For i = 1 To FlxCar.Rows.Count - 1
                ' Compares each row with every later row; starting j at i and skipping i = j means
                ' each pair is tested once. If rows 3 and 5 both hold 12, the error selects row 5.
                strbuff1 = FlxCar.GetData(i, 0)
                For j = i To FlxCar.Rows.Count - 1
                    If Not i = j Then
                        If strbuff1 = FlxCar.GetData(j, 0) Then

                            '車両番号-重複エラー
                            Call CLS99999.FncReadErrMsg("00008", strMSG)

                            'キャレットポジション変更
                            FlxCar.Row = j
                            FlxCar.Col = 0

                            'グリッドにフォーカスセット
                            FlxCar.Select()

                            Exit Function
                        End If
                    End If
                Next
            Next

            '結果セット
            FncFlx_chk = True


            Exit Function


        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                        "DigiV00800F.FncFlx_chk", _
                          Err.Description, _
                          "")

        End Try
    End Function


    '機能    : グリッド編集設定時に呼ばれるイベント

    '返り値  : なし

    '機能説明: 列を選択されたときに編集をマスクを設定をする。

    '備考    : 

    '履歴    : 2005.04.01

    '----------------------------------------------------------------------------
    Private Sub FlxCar_SetupEditor(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlxCar.SetupEditor
        Try
            ' Limits typing in the cell editor to 8 characters in column 0 and 32 in column 1,
            ' matching the length arguments FncFlx_chk passes to FncTextChk. Other editor types
            ' are left unchanged.
            If (TypeOf FlxCar.Editor Is TextBox) Then
                Dim txt As TextBox = CType(FlxCar.Editor, TextBox)

                Select Case e.Col
                    Case 0
                        txt.MaxLength = 8
                    Case 1
                        txt.MaxLength = 32

                End Select
            End If

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                        "DigiV00800F.FlxCar_SetupEditor", _
                          Err.Description, _
                          "")

        End Try

    End Sub

    '機能        : グリッド編集前イベント処理（カレントロウベース）

    '返り値      : なし

    '機能説明    : グリッドのカレント列変更を行う場合、使用する
    '              IMEモードの変更を行う

    '備考        : 

    '引き数      : object - FlxCarのインスタンス
    '              RowColEventArgs

    '履歴        : 2005.04.12

    'End-H
    '----------------------------------------------------------------------
    Private Sub FlxCar_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) _
    Handles FlxCar.BeforeEdit
        Try
            ' IME is turned on only for the name column (1) and off for the number column, so
            ' Japanese input is available only where names are typed.
            Select Case e.Col
                Case 1  'セル(2列目) 車両名の時
                    FlxCar.ImeMode = ImeMode.On

                Case Else
                    FlxCar.ImeMode = ImeMode.Off
            End Select

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                     "DigiV00800F.FlxCar_BeforeEdit", _
                       Err.Description, _
                       "")

        End Try
    End Sub

    '機能    : グリッドイベント処理

    '返り値  : なし

    '機能説明: グリッドが変化した場合に呼ばれるイベント。値が変化した場合はセーブボタンを有効にする。

    '備考    : 

    '履歴    : 2005.04.01

    '----------------------------------------------------------------------------
    Private Sub FlxCar_ChangeEdit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlxCar.ChangeEdit
        ' Any change inside an open cell editor marks the list as unsaved by enabling Save.
        Try
            If CmdSave.Enabled = False Then
                CmdSave.Enabled = True
            End If

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                        "DigiV00800F.FlxCar_ChangeEdit", _
                          Err.Description, _
                          "")

        End Try

    End Sub


    '機能    : グリッドイベント処理

    '返り値  : なし

    '機能説明: グリッドが変化した場合に呼ばれるイベント。値が変化した場合はセーブボタンを有効にする。

    '備考    : 

    '履歴    : 2005.04.01

    '----------------------------------------------------------------------------
    Private Sub FlxCar_CellChanged(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlxCar.CellChanged

        ' A committed cell change also marks the list as unsaved. CmdSave.Enabled is the flag
        ' FormClosing reads.
        Try
            If CmdSave.Enabled = False Then
                CmdSave.Enabled = True
            End If

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                         "DigiV00800F.FlxCar_CellChanged", _
                           Err.Description, _
                           "")

        End Try

    End Sub

    '機能    : データグリッド編集開始時イベント処理

    '返り値  : なし

    '機能説明: グリッドの値が編集される時に呼ばれます。
    '          初期の入力値及び、編集中フラグなどをセットする。
    '          imeモードの制御を行う。

    '備考    : 

    '履歴    : 2005.04.01
    '           2005.05.31 IMEモード追加

    '----------------------------------------------------------------------------
    Private Sub FlxCar_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlxCar.StartEdit

        ' Set before the Try, so the edit flag is raised even if a later step in this handler
        ' throws.
        blnEditMode = True

        Try
            ' Row 0 holds the captions, so the IME is only switched for data rows.
            If Not e.Row = 0 Then
                Select Case e.Col
                    Case 1  'セル(2列目) 車両名の時
                        FlxCar.ImeMode = ImeMode.On
                End Select
            End If


            blnSaveEnable = CmdSave.Enabled

            ' Records the cell's text at the start of the edit, with "" for an empty cell.
            strRecordInput = Convert.ToString(Me.FlxCar.GetData(e.Row, e.Col))

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                         "DigiV00800F.FlxCar_StartEdit", _
                           Err.Description, _
                           "")

        End Try
    End Sub


    '機能    : データグリッド編集終了時イベント処理

    '返り値  : なし

    '機能説明: グリッドの値が編集された後に呼ばれます。
    '          編集中フラグをクリアする。

    '備考    : 

    '履歴    : 2005.04.01
    '          2005.05.04

    '----------------------------------------------------------------------------
    Private Sub FlxCar_ValidateEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.ValidateEditEventArgs) Handles FlxCar.ValidateEdit

        '編集中フラグをクリア
        blnEditMode = False

    End Sub

    '機能        : イベント処理

    '返り値      : なし

    '機能説明    : 編集中の値がSELECTALL対象であればSELECTALLを行う
    '              また、車両名のとき日本語がセットできるようにする

    '備考        : 

    '引き数      : object - 各コントロール
    '              EventArgs

    '履歴        : 2005.04.12

    '----------------------------------------------------------------------
    Private Sub Meisai_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCarID.GotFocus, _
                                                                                             TxtCarName.GotFocus
        Try
            ' Sender is late-bound under Option Strict Off, so one handler serves both text boxes.
            ' Non-blank text is fully selected so that typing replaces it.
            If (Not sender.Text.Trim() = "") Then
                sender.SelectAll()
            End If

            ' The name box gets IME on and the number box gets IME off, mirroring
            ' FlxCar_BeforeEdit.
            If (sender.Equals(TxtCarName)) Then
                sender.ImeMode = ImeMode.On
            Else
                sender.ImeMode = ImeMode.Off
            End If

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                        "DigiV00800F.Meisai_GotFocus", _
                          Err.Description, _
                          "")

        End Try
    End Sub

    '機能        : 実行ボタンの有効無効フラグの処理

    '返り値      : なし

    '機能説明    : 必須コントロールのテキストが空かどうかを調べて、
    '              実行ボタンの有効無効フラグをセットする

    '備考        : 

    '引き数      : object - イベントを発生したコントロール
    '              EventArgs

    '履歴        : 2005.04.28 : Ver 1.00 : 変更開始

    '----------------------------------------------------------------------
    Private Sub SubMeisai_TextChanged(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) _
                                      Handles TxtCarID.TextChanged, _
                                              TxtCarName.TextChanged


        ' Add is enabled only while both boxes hold non-blank text after trimming; "  " counts as
        ' empty. Every text change also sets blnTextChange back to True.
        Try

            '実行ボタン：追加ボタン
            If (TxtCarID.Text.Trim <> "" And TxtCarName.Text.Trim <> "") Then
                '必須テキストボックスに入力がある場合、実行ボタンを使えるようにする
                Me.CmdAdd.Enabled = True
            Else
                '必須テキストボックスに入力がない場合、実行ボタンを使えなくする
                Me.CmdAdd.Enabled = False
            End If

            'テキストの数字以外を弾く処理はkeyPressでやる。
            'キープレスイベントでtrueあがったらfalseにする
            blnTextChange = True


        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                        "DigiV00800F.SubMeisai_TextChanged", _
                          Err.Description, _
                          "")

        End Try
    End Sub

    Private Sub TxtCarID_KeyPress(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCarID.KeyPress

        ' Classifies each key by code: digits 48-57, "-" (45), "." (46) and Backspace (8) set
        ' blnTextChange to False, and any other key sets it to True. The key itself is not
        ' suppressed here, so FncIns_Chk still rejects signs and dots later.
        Try


            '0から9までの数字もしくは[-]か[.]かBackSpaceの入力ならフラグをFalseに、
            'それ以外ならTrueにする

            If (Convert.ToInt32(e.KeyChar) >= 48 And Convert.ToInt32(e.KeyChar) <= 57 _
                        Or Convert.ToInt32(e.KeyChar) = 45 _
                        Or Convert.ToInt32(e.KeyChar) = 46 _
                        Or Convert.ToInt32(e.KeyChar) = 8) Then

                blnTextChange = False

            Else
                blnTextChange = True

            End If

            ' Enter (13) moves focus from the number box to the name box.
            If (Convert.ToInt32(e.KeyChar) = 13) Then
                TxtCarName.Focus()
            End If

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                               "DigiV00800F.NupEditor_KeyPress", _
                                 Err.Description, _
                                 "")

        End Try
    End Sub

    Private Sub TxtCarName_KeyPress(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCarName.KeyPress

        Try

            ' Enter (13) in the name box moves focus to the Add button, so the pair can be
            ' confirmed from the keyboard.
            If (Convert.ToInt32(e.KeyChar) = 13) Then
                CmdAdd.Focus()
            End If

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                              "DigiV00800F.TxtCarName_KeyPress", _
                                Err.Description, _
                                "")

        End Try
    End Sub


    '機能        : フォーム終了ボタンイベント処理

    '返り値      : なし


    '引き数      : object - EndButtonのインスタンス
    '              EventArgs	

    '履歴        : 2005.04.20

    '----------------------------------------------------------------------
    Private Sub CmdEnd_Click(ByVal sender As Object, _
                             ByVal e As System.EventArgs) Handles CmdEnd.Click
        Try
            ' Close raises FormClosing, which asks about and saves pending changes or cancels the
            ' close.
            Me.Close()
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                              "DigiV00800F.CmdEnd_Click", _
                                Err.Description, _
                                "")

        End Try

    End Sub


    '機能        : 一覧画面表示時の削除処理

    '返り値      : なし

    '機能説明    : 行の選択を元にしてその行を削除する

    '備考        : 

    '引き数      : object - CmdDeleteのインスタンス
    '              EventArgs

    '履歴        :2005.05.02 　DEL 選択行のセルを更新、削除可にする所を削除

    '----------------------------------------------------------------------
    Private Sub CmdDelete_Click(ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles CmdDelete.Click
        Dim strMSG As String = ""

        Try



            ' Row 0 is the caption row and no selection gives a value below 1, so only a real data
            ' row can be deleted.
            If FlxCar.Row >= 1 Then
                ' The row is removed only on a Yes result from the confirmation. Any other result
                ' leaves the grid as it was.
                Select Case CLS99999.FncReadErrMsg("00006", strMSG)
                    Case vbYes
                        'グリッドの行を削除
                        Call FlxCar.Rows.Remove(FlxCar.Row)
                        If CmdSave.Enabled = False Then
                            CmdSave.Enabled = True
                        End If
                    Case Else
                End Select
                ' Runs whether or not a row was removed. When only the caption row remains, the
                ' same empty-list state as at load is applied: grid and Delete disabled, focus on
                ' the number box.
                If FlxCar.Rows.Count <= 1 Then
                    CmdDelete.Enabled = False
                    FlxCar.Enabled = False
                    TxtCarID.Focus()
                Else
                    FlxCar.Select()
                End If
            End If

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                       "DigiV00800F.CmdDelete_Click", _
                         Err.Description, _
                         "")

        End Try

    End Sub


    '機能        : 車両マスタ追加ボタンイベント処理

    '返り値      : なし


    '引き数      : object - CmdAddのインスタンス
    '              EventArgs

    '履歴        : 2005.03.10 : Ver 1.00 : 変更開始

    '----------------------------------------------------------------------
    Private Sub CmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAdd.Click
        Dim strMSG As String = ""
        Dim strAry() As String = Nothing

        Try

            '追加時入力チェック処理
            If Me.FncIns_Chk() = True Then

                '一覧表示の末行に追加する
                FlxCar.Rows.Add()
                ' The new row goes to the bottom of the grid and is not re-sorted. The number is
                ' the text FncIns_Chk already trimmed and stripped of leading zeros.
                FlxCar.SetData(FlxCar.Rows.Count - 1, 0, TxtCarID.Text.Trim)
                FlxCar.SetData(FlxCar.Rows.Count - 1, 1, TxtCarName.Text.Trim)

                '追加後、追加に使ったコントロールのデータを初期化する
                TxtCarID.Text = ""
                ' Clearing both boxes raises TextChanged, which disables Add again. Add is also
                ' disabled explicitly below.
                TxtCarName.Text = ""

                ' Re-enables the grid if Load or CmdDelete_Click had disabled it because the list
                ' was empty.
                If FlxCar.Enabled = False Then
                    FlxCar.Enabled = True
                End If
                '実行ボタン制御
                CmdAdd.Enabled = False
                CmdDelete.Enabled = True

                '保存ボタン制御
                CmdSave.Enabled = True

                '追加箇所にカーソルを移動
                FlxCar.Col = 0
                ' Puts the caret on the newly added row in column 0 and focuses the grid.
                FlxCar.Row = FlxCar.Rows.Count - 1

                FlxCar.Select()

            End If


        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                        "DigiV00800F.CmdAdd_Click", _
                           Err.Description, _
                           "")

        End Try
    End Sub

    ''' <summary>
    ''' Same save chain as FormClosing, without the confirmation prompt.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim strMSG As String = ""

        Try
            ' 車両のチェック処理
            If blnEditMode = True Then
                'データグリッド編集中の場合
                FlxCar.FinishEditing()
            End If

            '車両終了処理
            If FncFlx_chk() = False Then
                ' A failed grid check leaves Save enabled, so the changes still count as unsaved.
                Exit Sub
            End If


            'dataset用データセット作成
            If FncFlxToDataSet() = True Then
                'データセットデータをテキストファイルにはき出し
                Call CLS99999.FncMasterDataTableToText(CLS99999.grFileName.StrCarMasterFile, strMSG)

                ' Save is disabled only after gdtCar was rebuilt and the write was called. From
                ' then on, FormClosing closes without prompting until the next change.
                CmdSave.Enabled = False
                TxtCarID.Focus()

            End If

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg( _
                        "DigiV00800F.CmdSave_Click", _
                          Err.Description, _
                          "")

        End Try
    End Sub

End Class

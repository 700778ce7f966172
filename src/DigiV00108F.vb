'*******************************************************************************
'*  [機能]  運行リスト表示フォーム
'*
'*******************************************************************************
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

''' <summary>
''' Shows a list of trips read from recorded trip files, one grid row each, and lets the user open a
''' trip's daily report or print reports for the selected rows. On load, FncReadData reads the files
''' named in CLS99999.dtsFileList into tbFlex, and showList copies tbFlex into the FlxRunList grid.
''' Both actions read their values back from fixed grid columns: 1 driver code, 3 car code, 4 start,
''' 5 end, 6 read time, 9 branch number. After the report dialog closes, CmdView_Click reads the
''' files again, rebuilds the grid through showJournal, and selects the row with the same start and
''' read times again.
''' </summary>
Public Class DigiV00108F
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds one entry per trip file in CLS99999.dtsFileList order, so tbFlex(i) becomes grid row i
    ''' + 1 because row 0 is the header. FncReadData and setParam fill it, and showList and
    ''' showJournal draw the grid from it.
    ''' </summary>
    Dim tbFlex() As DigiV00102F.RUNLIST_TBL                 '運行リスト情報 for flex
    Dim strDriverCD_PAM As String
    Dim lRet As Long
    ''' <summary>
    ''' Starts as a new instance of its own, and Instance replaces it with the caller's form.
    ''' </summary>
    Dim DigiV00102F As DigiV00102F = New DigiV00102F()
    Dim plRWNo As Integer


#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

#End Region

    '*******************************************************************************
    '* [機能]    フォームロードイベント
    '*
    '* [戻り値]  なし
    '*
    '* [備考]
    '*******************************************************************************
    Private Sub DigiV00108F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim StrMsg As String = ""       '回避メッセージ
        Dim strDLLErr As New System.Text.StringBuilder(260) '20060602 CLSの型変更
        Try
            'フォームコントロール使用制限設定関数 Call
            Call CLS99999.FncFormCtlMuteSet(Me, StrMsg)

            'ボタン文字
            CmdView.Font = New Font(CmdView.Font.Name, CmdView.Font.Size, FontStyle.Bold)
            CmdSelect.Font = New Font(CmdSelect.Font.Name, CmdSelect.Font.Size, FontStyle.Bold)
            CmdEnd.Font = New Font(CmdEnd.Font.Name, CmdEnd.Font.Size, FontStyle.Bold)

            '運行リスト表示状況件数(説明)
            LblExplanation.Font = New Font(LblExplanation.Font.Name, LblExplanation.Font.Size, FontStyle.Bold)

            'メッセージ
            LblMsg.Font = New Font(LblMsg.Font.Name, LblMsg.Font.Size, FontStyle.Bold)
            LblMsgP.Font = New Font(LblMsgP.Font.Name, LblMsgP.Font.Size, FontStyle.Bold)

            'データ読込み
            FncReadData()

            ' Keeps only the header row, because showList adds rows without clearing the grid
            ' first.
            FlxRunList.Rows.Count = 1
            Call showList()

            ' If only the header row is left, no trip was read, so printing is disabled.
            If FlxRunList.Rows.Count <= 1 Then
                CmdSelect.Enabled = False
            End If

            '20051013 追加() 表示中印刷中の表示を消す為
            PnlMsg.Visible = False
            PnlMsgP.Visible = False

            CmdView.Focus()

        Catch ex As Exception
            '例外が発生した時の処理
            CLS99999.FncRebootErrMsg("DigiV00108F.DigiV00108F_Load", Err.Description, "")
        End Try
    End Sub


    '******************************************************************************
    '* [機能]  運行リスト表示（ＦＬＥＸ)
    '* 
    '* [戻り]  なし
    '*
    '* [備考]
    '******************************************************************************
    Public Sub showList()
        Dim ii As Long

        Try

            ' Adds one row for each entry after any rows already in the grid. An empty tbFlex adds
            ' nothing, and tbFlex set to Nothing throws, which the Catch handles.
            For ii = 0 To tbFlex.Length - 1
                'グリットに表示
                FlxRunList.Rows.Add()

                ' The column indexes here must match the ones CmdSelect_Click and CmdView_Click
                ' read back with GetData and Item.
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 0, tbFlex(ii).sDriverNM) '乗務員名
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 1, tbFlex(ii).sDriverCD) ' 乗務員ID
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 2, tbFlex(ii).sCarNM)    ' 車番

                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 3, tbFlex(ii).sCarCD)    ' 車両コード

                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 4, tbFlex(ii).sTimeS)     ' 開始時刻
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 5, tbFlex(ii).sTimeE)     ' 終了時刻
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 6, tbFlex(ii).sTimeRead)  ' 読込時刻

                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 7, tbFlex(ii).sDistance) ' 距離
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 8, tbFlex(ii).sTopSpeed) ' 最高速度
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 9, tbFlex(ii).sEdaNo)    ' 枝番

            Next

        Catch ex As Exception
            '例外が発生した時の処理
            CLS99999.FncRebootErrMsg("DigiV00108F.showList", Err.Description, "")
        End Try
    End Sub


    '*******************************************************************************
    '* [機能]    配列に入れた運行リストを、グローバル変数に入れる処理
    '*
    '*
    '* [戻り値]  なし
    '*
    '* [備考]
    '*******************************************************************************
    Public Sub setParam(ByVal sTable() As DigiV00102F.RUNLIST_TBL)
        Dim ii As Long

        Try
            ' Grows tbFlex one element at a time and copies each entry in. An empty sTable leaves
            ' tbFlex unchanged.
            For ii = 0 To sTable.Length - 1
                '配列を初期化
                ReDim Preserve tbFlex(ii)
                tbFlex(ii) = sTable(ii)
            Next
        Catch ex As Exception
            '例外が発生した時の処理
            CLS99999.FncRebootErrMsg("DigiV00108F.setParam", Err.Description, "")
        End Try
    End Sub


    '*******************************************************************************
    '* [機能]  印刷ボタン押下処理
    '*
    '* [戻り]  なし
    '*
    '* [備考]
    '*******************************************************************************
    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        Dim lRet As Integer = 0
        Dim lngRowCount As Integer = 0
        Dim lngListIndex As Integer = 0
        ' Always holds exactly one element, so each selected row is passed to fncStartNippo in a
        ' call of its own.
        Dim StcNippoItem As DigiV99999.StcNippo()

        Try

            ' 印刷選択行の情報を得る
            ReDim StcNippoItem(0)
            lngRowCount = FlxRunList.Rows.Count
            ' Scans every grid row, header included, and prints each selected row in turn, in grid
            ' order.
            For lngListIndex = 0 To lngRowCount - 1
                If FlxRunList.Rows(lngListIndex).Selected Then
                    '乗務員コード
                    StcNippoItem(0).StrDriverCD = FlxRunList.GetData(lngListIndex, 1).ToString
                    '車輌コード
                    StcNippoItem(0).StrCarCD = FlxRunList.GetData(lngListIndex, 3).ToString
                    '開始日時
                    StcNippoItem(0).DatTimeS = FlxRunList.GetData(lngListIndex, 4)
                    '終了日時
                    StcNippoItem(0).DatTimeE = FlxRunList.GetData(lngListIndex, 5)
                    '枝番
                    StcNippoItem(0).StrEdaNo = FlxRunList.GetData(lngListIndex, 9).ToString
                    ' The printing panel is shown and hidden around each print call, so with three
                    ' rows selected it flashes three times.
                    Call showPanelMsgP(0)

                    ' The second argument is True only when exactly one row is selected in total
                    ' and False for every print of a multi-row selection.
                    If FlxRunList.Rows.Selected.Count = 1 Then
                        '汎用印刷処理
                        lRet = CLS99999.fncStartNippo(StcNippoItem, True, DigiV99999.PipeMode.Paper, 24)
                    Else
                        lRet = CLS99999.fncStartNippo(StcNippoItem, False, DigiV99999.PipeMode.Paper, 24)
                    End If
                    Call showPanelMsgP(1)
                End If
            Next

        Catch ex As Exception
            '例外が発生した時の処理
            CLS99999.FncRebootErrMsg("DigiV00108F.CmdSelect_Click", Err.Description, "")
        End Try
    End Sub

    '*******************************************************************************
    '* [機能]  ディスプイレイのサイズを自動調整する処理
    '*
    '* [戻り]  なし
    '*
    '* [備考]
    '*******************************************************************************
    Private Sub TimSize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimSize.Tick
        '-----------------------<<宣言部>>----------------------------------------------
        Dim rctWork As Rectangle
        '-------------------------------------------------------------------------------
        Try

            ' Limits the form height to the working area while keeping it between 738 and 768. For
            ' example, a working area height of 1040 gives 768, 700 gives 738, and 750 gives 750.
            rctWork = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
            If rctWork.Height > 768 Then
                Me.Height = 768

            ElseIf rctWork.Height < 738 Then
                Me.Height = 738
            Else
                Me.Height = rctWork.Height
            End If

        Catch ex As Exception
            '例外が発生した時の処理
            CLS99999.FncRebootErrMsg("DigiV00108F.TimSize_Tick", Err.Description, "")
        End Try
    End Sub


    '*******************************************************************************
    '* [機能]    日報表示処理
    '*
    '*
    '* [戻り値]  なし
    '*
    '* [備考]
    '*******************************************************************************
    Private Sub CmdView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdView.Click, FlxRunList.DoubleClick
        Dim strDLLErr As String                                     'エラーメッセージ（DLL用）
        Dim ii As Integer
        strDLLErr = ""

        Try
            ' Row 0 is the header and -1 means no row is selected, so neither one opens a report.
            ' The same check also covers double-clicks on the header.
            If FlxRunList.Row <= 0 Then Exit Sub

            ' Copies the current row into CLS99999 globals, which the conversion below and the
            ' report form use. The branch number is padded to three digits, so "7" becomes "007".
            With FlxRunList
                '乗務員コード
                CLS99999.gStrJyomuinCd = FlxRunList.GetData(.Row, 1).ToString
                '車輌コード
                CLS99999.gStrSyaryoCd = FlxRunList.GetData(.Row, 3).ToString
                '運行開始日時
                CLS99999.gdtKaisiYMD = FlxRunList.GetData(.Row, 4)
                '枝番
                CLS99999.gStrEdaNo = Format(CInt(FlxRunList.GetData(.Row, 9)), "000")
            End With

            ' The panel is shown before the file conversion so the user sees progress while that
            ' call holds the UI thread. The same date is passed as both start and end.
            Call showPanelMsg(0)

            'Bin2DTSKを作成する。
            If CLS99999.FncBinFileToDataTable(CLS99999.gStrJyomuinCd, CLS99999.gStrSyaryoCd, _
                                       CLS99999.gdtKaisiYMD, CLS99999.gdtKaisiYMD, CLS99999.gStrEdaNo, strDLLErr, 0) = False Then
                ' On failure, the error message is shown, the panel is hidden and no report opens.
                CLS99999.FncReadErrMsg("00013", strDLLErr)
                Call showPanelMsg(1)
                Exit Sub
            End If

            '選択行情報
            CLS99999.gstrSelectedRowList1 = FlxRunList.Rows(FlxRunList.Row).Item(4)
            ' The start time (column 4) and read time (column 6) are saved so the same trip can be
            ' found again after the grid is rebuilt below.
            CLS99999.gstrSelectedRowList2 = FlxRunList.Rows(FlxRunList.Row).Item(6)


            'データ加工画面表示
            DigiV00200F.ShowDialog()

            'オブジェクトの破棄　2006.07.31 追加
            DigiV00200F.Dispose()

            ' Reads the files again, because the report form may have changed them. The grid is
            ' rebuilt only when the whole read succeeds.
            If FncReadData() = True Then
                showJournal()
            End If

            If FlxRunList.Rows.Count > 1 Then
                ' Row 1 is the default if no row matches the saved start and read times.
                FlxRunList.Row = 1
                FlxRunList.Col = 0
                For ii = 1 To FlxRunList.Rows.Count - 1
                    ' The times are compared as strings. This works because showJournal writes
                    ' them in the same "yyyy/MM/dd HH:mm:ss" format that was saved.
                    If CLS99999.gstrSelectedRowList1 = FlxRunList.Rows(ii).Item(4) And CLS99999.gstrSelectedRowList2 = FlxRunList.Rows(ii).Item(6) Then
                        FlxRunList.Row = ii
                        Exit For
                    End If
                Next
                FlxRunList.Select()
            End If
            Call showPanelMsg(1)

        Catch ex As Exception
            '例外が発生した時の処理
            CLS99999.FncRebootErrMsg("DigiV00108F.CmdView_Click", Err.Description, "")
        End Try
    End Sub

    '*******************************************************************************
    '* [機能]    データ読込み処理
    '*
    '*
    '* [戻り値]  なし
    '*
    '* [備考]
    '*******************************************************************************
    Private Function FncReadData() As Boolean
        Dim rtn As Boolean

        Dim ii As Long
        Dim lngDLLReturn As Integer
        Dim strDLLErr As String                                     'エラーメッセージ（DLL用）
        ' The epoch for the recorder's times, which are counts of seconds. For example, 86400
        ' becomes "1970/01/02 00:00:00".
        Dim dtRec_start As Date = "1970/01/01 00:00:00"

        Dim strKEY() As String    '2007.08.20 追加

        rtn = False
        strDLLErr = ""

        Try
            ' The array is emptied before the loop so entries from an earlier read do not survive.
            ' Each pass regrows it while keeping earlier trips, so tbFlex(i) matches
            ' dtsFileList(i).
            ReDim tbFlex(-1)

            ' Each pass reads one trip file and fills tbFlex(ii) from the basic-info record that
            ' the DLL returns.
            For ii = 0 To CLS99999.dtsFileList.Length - 1

                '運行記録ファイルの有無を確認する--------------------------------
                If System.IO.File.Exists(CLS99999.dtsFileList(ii)) = False Then

                    '運行記録ファイル該当無しの時
                    '2006.01.20 追加
                    CLS99999.dtsFileList(ii) = CLS99999.grSEARCH_FILE(0).strFilePath

                End If
                '----------------------------------------------------------------

                'DLL関数を呼び：運行記録ファイルから運行データを読み書く 
                lngDLLReturn = DigiV99999.DTSA_OptionDataRead(CLS99999.dtsFileList(ii))
                'データが不正の場合 
                If lngDLLReturn <> 0 Then
                    ' A nonzero DLL result is reported, but the loop still continues and builds
                    ' the row from whatever the basic-info record holds.
                    Call CLS99999.FncDLLErr(lngDLLReturn)
                End If

                '「得基本情報」ステータスから運行記録データを取得
                lngDLLReturn = DigiV99999.DTSA_GetOpt_BasicInfo(CLS99999.grOPTDATA_BASICINFO_TBL)
                ' Fills the shared CLS99999.grOPTDATA_BASICINFO_TBL, which the lines below read
                ' from.
                If lngDLLReturn <> 0 Then
                    Call CLS99999.FncDLLErr(lngDLLReturn)
                End If

                '配列を初期化
                ReDim Preserve tbFlex(ii)

                '2007.08.20 追加() 登録更新処理
                '********************************************
                strKEY = Nothing

                ' Passed with strKEY reset to Nothing on each pass.
                Call CLS99999.SubOtherMuteSet(Me.Name, 1, 2, strKEY, strDLLErr)

                tbFlex(ii).sDriverNM = CLS99999.grOPTDATA_BASICINFO_TBL.szDriverName '乗務員名
                ' Driver and car codes are padded to eight digits, so 123 becomes "00000123".
                tbFlex(ii).sDriverCD = Format(CLS99999.grOPTDATA_BASICINFO_TBL.lDriverCode, "00000000")  ' 乗務員ID
                tbFlex(ii).sCarNM = CLS99999.grOPTDATA_BASICINFO_TBL.szCarName    ' 車番
                tbFlex(ii).sCarCD = Format(CLS99999.grOPTDATA_BASICINFO_TBL.lCarCode, "00000000")    ' 車輌コード
                ' Start, end and read times are the epoch plus the recorded seconds, written as
                ' "yyyy/MM/dd HH:mm:ss" text.
                tbFlex(ii).sTimeS = Format(DateAdd(DateInterval.Second, CLS99999.grOPTDATA_BASICINFO_TBL.lRecStartTime, dtRec_start), "yyyy/MM/dd HH:mm:ss")  ' 運行開始日時    20050727 変更
                tbFlex(ii).sTimeE = Format(DateAdd(DateInterval.Second, CLS99999.grOPTDATA_BASICINFO_TBL.lRecEndTime, dtRec_start), "yyyy/MM/dd HH:mm:ss")    ' 運行終了日時
                tbFlex(ii).sTimeRead = Format(DateAdd(DateInterval.Second, CLS99999.grOPTDATA_BASICINFO_TBL.lReadTime, dtRec_start), "yyyy/MM/dd HH:mm:ss") ' 読込日時
                '距離(総走行距離計算方法の変更　2006.08.25 追加)
                tbFlex(ii).sDistance = CLS99999.FncChangeKyori((CLS99999.grOPTDATA_BASICINFO_TBL.lRecEndDistance - CLS99999.grOPTDATA_BASICINFO_TBL.lRecStartDistance) * 10, 0) ' 距離

                ' The recorded speed is in tenths. For example, 1234 gives "123.4" and 5 gives
                ' "0.5".
                tbFlex(ii).sTopSpeed = Format(CLS99999.grOPTDATA_BASICINFO_TBL.lMaxSpd_Low / 10, "##0.0")     ' 最高速度
                ' Takes the three characters that begin seven characters from the end, so a path
                ' ending in "005.dat" gives "005". A path shorter than seven characters throws,
                ' and the function returns False.
                tbFlex(ii).sEdaNo = CLS99999.dtsFileList(ii).Substring(CLS99999.dtsFileList(ii).Length - 7, 3)   ' 枝番
            Next
            ' Reached only when every file was processed. After an exception, tbFlex may be only
            ' partly filled and the result is False.
            rtn = True
        Catch ex As Exception
            '例外が発生した時の処理
            CLS99999.FncRebootErrMsg("DigiV00108F.FncReadData", Err.Description, "")
        End Try

        '戻り値の設定
        FncReadData = rtn
    End Function

    '*******************************************************************************
    '* [機能]     運行リスト表示. 日報表示から返ってきた時の表示処理
    '*
    '*
    '* [戻り値]   なし
    '*
    '* [備考]
    '*******************************************************************************
    Sub showJournal()
        Dim ii As Long
        Try

            'Flexの行を消す
            FlxRunList.Rows.Count = 1

            ' Unlike showList, this clears the grid first, so it can be called again after each
            ' reload.
            For ii = 0 To tbFlex.Length - 1

                FlxRunList.Rows.Add()

                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 0, tbFlex(ii).sDriverNM) ' 乗務員名
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 1, tbFlex(ii).sDriverCD) ' 乗務員ID
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 2, tbFlex(ii).sCarNM)    ' 車番
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 3, tbFlex(ii).sCarCD)    ' 車輌コード

                ' Round-trips the stored time text through CDate, which parses it with the current
                ' culture, and writes it back in the same fixed format.
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 4, CDate(tbFlex(ii).sTimeS).ToString("yyyy/MM/dd HH:mm:ss"))  ' 開始時刻
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 5, CDate(tbFlex(ii).sTimeE).ToString("yyyy/MM/dd HH:mm:ss"))  ' 終了時刻
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 6, CDate(tbFlex(ii).sTimeRead).ToString("yyyy/MM/dd HH:mm:ss"))  ' 読込時刻
                '距離(総走行距離計算方法の変更　2006.08.25 追加)
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 7, tbFlex(ii).sDistance)   ' 距離
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 8, tbFlex(ii).sTopSpeed)   ' 最高速度
                FlxRunList.SetData(FlxRunList.Rows.Count - 1, 9, tbFlex(ii).sEdaNo)      ' 枝番
            Next

        Catch ex As Exception
            '例外が発生した時の処理
            CLS99999.FncRebootErrMsg("DigiV00108F.showJournal", Err.Description, "")
        End Try
    End Sub

    '*******************************************************************************
    '* [機能]    フォームの親子関係を結ぶ
    '*
    '*
    '* [戻り値]  なし
    '*
    '* [備考]
    '*******************************************************************************
    Public Sub Instance(ByVal frm As DigiV00102F)
        Try
            ' Links this form to the calling list form, replacing the instance created when the
            ' field was declared.
            DigiV00102F = frm
        Catch ex As Exception
            '例外が発生した時の処理
            CLS99999.FncRebootErrMsg("DigiV00102F.Instance", Err.Description, "")
        End Try
    End Sub

    '*******************************************************************************
    '* [機能]  表示中パネル表示処理
    '*
    '* [戻り]  なし
    '*
    '* [備考]
    '*******************************************************************************
    Private Sub showPanelMsg(ByVal pFlg As Integer)
        Try
            ' 0 shows the "displaying" panel with a wait cursor, and any other value hides it and
            ' restores the default cursor.
            If pFlg = 0 Then
                PnlMsg.Visible = True
                LblMsg.Refresh()
                Me.Cursor = Cursors.WaitCursor
            Else
                PnlMsg.Visible = False
                Me.Cursor = Cursors.Default
            End If
            ' Forces a repaint right away, because the work that follows runs on the UI thread and
            ' would otherwise delay painting.
            Me.Refresh()

        Catch ex As Exception
            '例外が発生した時の処理
            CLS99999.FncRebootErrMsg("DigiV00108F.showPanelMsg", Err.Description, "")
        End Try
    End Sub

    '*******************************************************************************
    '* [機能]  印刷中パネル表示処理
    '*
    '* [戻り]  なし
    '*
    '* [備考]
    '*******************************************************************************
    Private Sub showPanelMsgP(ByVal pFlg As Integer)
        Try
            ' Works like showPanelMsg but for the printing panel: 0 shows it and any other value
            ' hides it.
            If pFlg = 0 Then
                PnlMsgP.Visible = True
                LblMsgP.Refresh()
                Me.Cursor = Cursors.WaitCursor
            Else
                PnlMsgP.Visible = False
                Me.Cursor = Cursors.Default
            End If

            Me.Refresh()
        Catch ex As Exception
            '例外が発生した時の処理
            CLS99999.FncRebootErrMsg("DigiV00108F.showPanelMsgP", Err.Description, "")
        End Try
    End Sub

End Class

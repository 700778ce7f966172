''' <summary>
''' A Windows Forms screen lists the runs that a card-reading driver has saved, and lets the user
''' print or open them. On load the form opens the driver, and on close it closes the driver. The
''' tmAutoRead timer picks up *.d01 files from the configured folder and passes each one to the
''' driver. It appends each saved-file path to the shared CLS99999.dtsFileList and can auto-print
''' each run. FncReadData then rebuilds tbFlex from that list, and showList or showJournal copy
''' tbFlex into the grid. Each button handler stops the timer while it works, so a tick never runs
''' during a print, view or clear.
''' </summary>
Public Class DigiV00109F
    ''' <summary>
    ''' Row buffer between the driver data and the grid. FncReadData or setParam fill it, and
    ''' showList and showJournal read it into grid columns 0 to 9 in field order.
    ''' </summary>
    Private tbFlex() As DigiV00102F.RUNLIST_TBL
    Private strDriverCD_PAM As String '2020/09/25 (提示２) 追加->
    Private lRet As Long
    ''' <summary>
    ''' Next free index in CLS99999.dtsFileList, and so the number of paths collected since the form
    ''' loaded or the list was last cleared.
    ''' </summary>
    Private lFileCount As Long
    ''' <summary>
    ''' Replaced by the form that is passed to Instance.
    ''' </summary>
    Private DigiV00102F As New DigiV00102F
    Dim plRWNo As Integer

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Prepares the empty grid and the hidden panels, then opens the driver session that
    ''' FormClosing closes with the same window handle.
    ''' </summary>
    Private Sub DigiV00109F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim stErrMsg As String = ""

        Dim sDirPath As New System.Text.StringBuilder(260)

        Try

            If CLS99999.flgMinimize = True Then
                Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
            End If

            '全てのコントロールに対する設定
            Call CLS99999.FncFormCtlMuteSet(Me, stErrMsg)

            'アプリケーション文字設定
            CmdView.Font = New Font(CmdView.Font.Name, CmdView.Font.Size, FontStyle.Bold)
            CmdSelect.Font = New Font(CmdSelect.Font.Name, CmdSelect.Font.Size, FontStyle.Bold)
            CmdEnd.Font = New Font(CmdEnd.Font.Name, CmdEnd.Font.Size, FontStyle.Bold)
            LblExplanation.Font = New Font(LblExplanation.Font.Name, LblExplanation.Font.Size, FontStyle.Bold)
            LblMsg.Font = New Font(LblMsg.Font.Name, LblMsg.Font.Size, FontStyle.Bold)
            LblMsgP.Font = New Font(LblMsgP.Font.Name, LblMsgP.Font.Size, FontStyle.Bold)

            ' A row count of 1 keeps only the header row, so data rows always start at index 1.
            FlxRunList.Rows.Count = 1
            lFileCount = 0

            'リストを選択できないようにする
            '---2005/02/10---
            If FlxRunList.Rows.Count <= 1 Then
                CmdSelect.Enabled = False
                CmdView.Enabled = False
            End If
            PnlMsg.Visible = False
            PnlMsgP.Visible = False
            '-----------------------

            'コンピューター音･画面設定取得
            'その画面で必要なドライバーを呼び出す↓
            lRet = DigiV99999.DTSA_Open(CInt(Me.Handle), plRWNo, CLS99999.gcIniName, "DigiUserSoft")
            ' Codes 9000, 9001 and 9010 are let through like 0. Any other code is reported, and
            ' End then stops the whole application at once, without running the rest of this
            ' handler.
            If lRet <> 0 And lRet <> 9000 And lRet <> 9001 And lRet <> 9010 Then
                CLS99999.FncDLLErr(lRet)
                End
            End If

            CmdView.Focus() '2021/02/25

        Catch ex As Exception

            CLS99999.FncRebootErrMsg("DigiV00109F.DigiV00109F_Load", Err.Description, "")

        End Try

    End Sub

    '-----------------------------------------------------------------------------
    '   機能｜一覧表表示
    '-----------------------------------------------------------------------------
    Public Sub showList()

        Dim i As Long

        Try
            ' Appends one grid row for each tbFlex entry and does not clear the grid first, so the
            ' caller must reset the rows beforehand. The times go in exactly as stored.
            For i = 0 To tbFlex.Length - 1
                FlxRunList.Rows.Add()
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 0, tbFlex(i).sDriverNM)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 1, tbFlex(i).sDriverCD)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 2, tbFlex(i).sCarNM)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 3, tbFlex(i).sCarCD)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 4, tbFlex(i).sTimeS)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 5, tbFlex(i).sTimeE)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 6, tbFlex(i).sTimeRead)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 7, tbFlex(i).sDistance)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 8, tbFlex(i).sTopSpeed)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 9, tbFlex(i).sEdaNo)
            Next

        Catch ex As Exception

            CLS99999.FncRebootErrMsg("DigiV00109F.showList", Err.Description, "")

        End Try

    End Sub
    '-----------------------------------------------------------------------------
    '   機能｜２個目以降のデータ表示 
    '-----------------------------------------------------------------------------
    Public Sub setParam(ByVal sTable() As DigiV00102F.RUNLIST_TBL)
        Dim i As Long

        Try

            ' ReDim Preserve on the first pass cuts an older, longer tbFlex down to one element,
            ' so afterwards tbFlex has exactly sTable.Length entries. An empty sTable leaves
            ' tbFlex as it was.
            For i = 0 To sTable.Length - 1

                ReDim Preserve tbFlex(i)
                tbFlex(i) = sTable(i)
            Next

        Catch ex As Exception

            CLS99999.FncRebootErrMsg("DigiV00109F.setParam", Err.Description, "")

        End Try

    End Sub

#Region "印刷"
    ''' <summary>
    '''  「印刷」ボタンの印刷
    ''' </summary>
    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click

        Dim lRet As Integer
        Dim i As Integer = 0
        Dim iCnt As Integer = 0
        Dim stNippo() As DigiV99999.StcNippo

        Try
            ' The timer is stopped so that no tick can rebuild the grid while the selected rows
            ' are being read by index.
            tmAutoRead.Enabled = False

            ' A single element is reused for each selected row, so each fncStartNippo call prints
            ' exactly one run.
            ReDim stNippo(0)

            '選択行数分の繰り返し
            iCnt = FlxRunList.Rows.Count

            ' The loop also visits row 0, the header row. Only rows marked Selected get printed.
            For i = 0 To iCnt - 1 Step 1
                '行が選択されている場合
                If FlxRunList.Rows(i).Selected = True Then

                    With FlxRunList
                        '選択行の運行情報順に取っておく
                        stNippo(0).StrDriverCD = .GetData(i, 1).ToString()
                        stNippo(0).StrCarCD = .GetData(i, 3).ToString()
                        stNippo(0).DatTimeS = CType(.GetData(i, 4), Date)
                        stNippo(0).DatTimeE = CType(.GetData(i, 5), Date)
                        stNippo(0).StrEdaNo = .GetData(i, 9).ToString()
                    End With

                    '-----2005/02/10-----
                    showPanelMsgP(0)
                    'データが複数の場合
                    If FlxRunList.Rows.Selected.Count = 1 Then
                        ' The second argument is True only when exactly one row is selected in the
                        ' whole grid. With several selected rows, each call gets False.
                        lRet = CLS99999.fncStartNippo(stNippo, True, DigiV99999.PipeMode.Paper, 24)
                    Else
                        lRet = CLS99999.fncStartNippo(stNippo, False, DigiV99999.PipeMode.Paper, 24)
                    End If
                    showPanelMsgP(1)
                    '----------------------------
                End If
            Next

            tmAutoRead.Enabled = True
        Catch ex As Exception
            tmAutoRead.Enabled = True
            CLS99999.FncRebootErrMsg("DigiV00109F.CmdSelect_Click", Err.Description, "")
        End Try

    End Sub
#End Region

    Private Sub TimSize_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimSize.Tick
        ' Keeps the form height between 738 and 768. A working area 1040 high gives 768, one 720
        ' high gives 738, and one 750 high gives 750.
        Try
            '最大サイズ設定
            Dim rctWork As System.Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea
            '入力データ時と集計データ時のサイズで切り替え
            If rctWork.Height > 768 Then
                Me.Height = 768
            ElseIf rctWork.Height < 738 Then
                Me.Height = 738
            Else
                Me.Height = rctWork.Height
            End If
        Catch ex As Exception
            CLS99999.FncRebootErrMsg("DigiV00109F.TimSize_Tick", Err.Description, "")

        End Try

    End Sub

#Region "起動時一辺と自動実行"
    ''' <summary>
    '''  起動時一辺と自動実行
    ''' </summary>
    Private Sub tmAutoRead_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmAutoRead.Tick

        Dim stErrMsg As String = ""
        Dim iRet As Integer
        Dim lSaveNo As Long
        Dim Dircurrent As String
        Dim sFileName As New System.Text.StringBuilder(260)
        Dim sFullPath As New System.Text.StringBuilder(260)
        Dim stNippo() As DigiV99999.StcNippo '2020/09/25 自動印刷対応 この行追加
        ' Base for the driver's time fields, which are counted in seconds from this moment. For
        ' example, 86400 becomes 1970/01/02 00:00:00.
        Dim daUndefined As Date = CType("1970/01/01 00:00:00", Date)

        Try
            'カレントディレクトリの取得
            Dircurrent = System.IO.Directory.GetCurrentDirectory()

            ' Turned off while a tick runs so no second tick starts during driver reads or
            ' auto-printing; it is turned back on at the end of the pass, or after its error.
            tmAutoRead.Enabled = False
            ReDim stNippo(0)

            'デバイス一覧パス設定
            If System.IO.Directory.Exists(CLS99999.grPathName.StrDigiFile) Then

                ' The working directory captured at the start is put back here and again at the
                ' end, so a tick that completes ends in the directory it started in.
                System.IO.Directory.SetCurrentDirectory(Dircurrent)
                '01ファイルの有無を調べる
                Dim files As String() = System.IO.Directory.GetFiles(CLS99999.grPathName.StrDigiFile, "*.d01", System.IO.SearchOption.TopDirectoryOnly)
                '存在する場合
                If files.Length <> 0 Then
                    ' Each file is handled on its own, so one failure does not stop the others
                    ' from being read.
                    For Each f As String In files
                        ' Emptying the builder and then inserting the path leaves it holding just
                        ' f, because DTSA_DataRead takes a StringBuilder.
                        sFileName.Length = 0
                        sFileName.Insert(0, f, 1)
                        'リード処理
                        iRet = DigiV99999.DTSA_DataRead(sFileName, CLS99999.plSaveFileNum, sFullPath)
                        If iRet <> 0 Then
                            ' Adding .bak makes the extension .bak, so the *.d01 search in later
                            ' passes no longer finds the failed file and it is not retried.
                            System.IO.File.Move(f, f & ".bak")
                            CLS99999.FncDLLErr(iRet)
                            ' The other files of this pass are still read.
                            Continue For
                        Else
                            ' A successful file is deleted, so the next tick cannot read it a
                            ' second time.
                            System.IO.File.Delete(f)
                            ' Save slots are numbered from 1 to plSaveFileNum, and for each one
                            ' the driver puts a saved-file path into sFullPath.
                            For lSaveNo = 1 To CLS99999.plSaveFileNum
                                iRet = DigiV99999.DTSA_GetCardReadSaveFilePath(lSaveNo, sFullPath)
                                If iRet = 0 Or iRet = 11 Then
                                    ' Grows the shared list by one element and then fills it at
                                    ' lFileCount. After CmdClear, index 0 is simply overwritten.
                                    ReDim Preserve CLS99999.dtsFileList(lFileCount)

                                    CLS99999.dtsFileList(lFileCount) = sFullPath.ToString()
                                    lFileCount += 1
                                    ' DTSA_OptionDataRead has to come before
                                    ' DTSA_GetOpt_BasicInfo, because the basic info table is
                                    ' filled from the file most recently read.
                                    If CLS99999.flgAutoPrint = True Then
                                        '2020/09/25 自動印刷対応 この6行追加 start -->
                                        DigiV99999.DTSA_OptionDataRead(sFullPath.ToString())
                                        DigiV99999.DTSA_GetOpt_BasicInfo(CLS99999.grOPTDATA_BASICINFO_TBL)
                                        stNippo(0).StrDriverCD = Format(CLS99999.grOPTDATA_BASICINFO_TBL.lDriverCode, "00000000")
                                        stNippo(0).StrCarCD = Format(CLS99999.grOPTDATA_BASICINFO_TBL.lCarCode, "00000000")
                                        stNippo(0).DatTimeS = Format(DateAdd(DateInterval.Second, CLS99999.grOPTDATA_BASICINFO_TBL.lRecStartTime, daUndefined), "yyyy/MM/dd HH:mm:ss")
                                        stNippo(0).DatTimeE = Format(DateAdd(DateInterval.Second, CLS99999.grOPTDATA_BASICINFO_TBL.lRecEndTime, daUndefined), "yyyy/MM/dd HH:mm:ss")
                                        ' Takes three characters ending four from the end of the
                                        ' path. A path ending in 012.ext gives 012.
                                        stNippo(0).StrEdaNo = sFullPath.ToString().Substring(sFullPath.Length - 7, 3)
                                        CLS99999.fncStartNippo(stNippo, False, DigiV99999.PipeMode.Paper, 24)
                                        '2020/09/25 <--
                                    End If
                                End If
                            Next lSaveNo
                            ' After the loop iRet holds only the last slot's result; 11 was accepted
                            ' inside the loop, so only another code is reported.
                            If iRet <> 0 And iRet <> 11 Then
                                CLS99999.FncDLLErr(iRet)
                                Continue For
                            End If
                        End If
                    Next

                    '-----2005/02/10-----
                    FlxRunList.Rows.Count = 1
                    ' The grid is rebuilt from the whole dtsFileList, but only in a pass that
                    ' found at least one *.d01 file.
                    FncReadData()
                    showList()

                    'リストを選択できないようにする
                    If FlxRunList.Rows.Count <= 1 Then
                        CmdSelect.Enabled = False
                        CmdView.Enabled = False
                    Else
                        CmdSelect.Enabled = True
                        CmdView.Enabled = True
                    End If
                    '----------------------------
                End If
            End If

            System.IO.Directory.SetCurrentDirectory(Dircurrent)

            tmAutoRead.Enabled = True
        Catch ex As Exception

            CLS99999.FncRebootErrMsg("DigiV00109F.tmAutoRead_Tick", Err.Description, "")
            tmAutoRead.Enabled = True

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Also runs on a grid double-click. It opens the detail dialog for the current row and then
    ''' reloads the list and keeps the same run selected.
    ''' </summary>
    Private Sub CmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdView.Click, FlxRunList.DoubleClick

        Dim stErrMsg As String = ""
        Dim i As Integer

        Try
            tmAutoRead.Enabled = False
            ' Row 0 is the header and a negative value means no row is chosen, so there is nothing
            ' to open and the timer is simply restarted.
            If FlxRunList.Row <= 0 Then
                tmAutoRead.Enabled = True
                Exit Sub
            Else
                With FlxRunList
                    ' These shared CLS99999 values are filled for FncBinFileToDataTable and the
                    ' dialog opened after it.
                    CLS99999.gStrJyomuinCd = .GetData(.Row, 1).ToString() '運転者コード取得 
                    CLS99999.gStrSyaryoCd = .GetData(.Row, 3).ToString() '車輌コード取得
                    CLS99999.gdtKaisiYMD = CType(.GetData(.Row, 4), Date) '開始年月日取得
                    ' Pads the branch number to three digits, so 7 becomes 007. A cell that is not
                    ' numeric throws and goes to the Catch block.
                    CLS99999.gStrEdaNo = Format(CType(.GetData(.Row, 9), Integer), "000") '枝番号を取得
                End With
            End If

            showPanelMsg(0)
            ' The start date is passed as both the first and the second date. On False, the panel
            ' is hidden and the timer restarted before returning, so the form does not stay in its
            ' busy state.
            If CLS99999.FncBinFileToDataTable(CLS99999.gStrJyomuinCd, CLS99999.gStrSyaryoCd, CLS99999.gdtKaisiYMD, CLS99999.gdtKaisiYMD, CLS99999.gStrEdaNo, stErrMsg, 0) = False Then
                '------2005/02/10-----
                CLS99999.FncReadErrMsg("00013", stErrMsg)
                showPanelMsg(1)
                tmAutoRead.Enabled = True
                Exit Sub
                '-----------------------------
            End If


            ' The start time and read time are saved before the dialog, so that the same run can
            ' be found again once the list is reloaded.
            CLS99999.gstrSelectedRowList1 = FlxRunList.Rows(FlxRunList.Row).Item(4)
            CLS99999.gstrSelectedRowList2 = FlxRunList.Rows(FlxRunList.Row).Item(6)
            ' The dialog is modal, so the list is reloaded only after it closes.
            DigiV00200F.ShowDialog()
            DigiV00200F.Dispose()

            ' showJournal clears the grid itself before filling it, so it is called without
            ' resetting the rows first.
            If FncReadData() = True Then
                showJournal()
            End If

            '複数運行の場合先頭２レコード目から検索
            If FlxRunList.Rows.Count > 1 Then
                ' Row 1 is the default when no reloaded row matches both saved times.
                FlxRunList.Row = 1

                FlxRunList.Col = 0

                For i = 1 To FlxRunList.Rows.Count - 1

                    '-----2005/02/10-----
                    If CLS99999.gstrSelectedRowList1 = FlxRunList.Rows(i).Item(4) And CLS99999.gstrSelectedRowList2 = FlxRunList.Rows(i).Item(6) Then
                        ' The match uses columns 4 and 6. Because showJournal writes them in the
                        ' same yyyy/MM/dd HH:mm:ss form that FncReadData produces, the comparison
                        ' lines up.
                        FlxRunList.Row = i
                        Exit For
                    End If
                    '----------------------------

                Next
                FlxRunList.Select()
            End If

            showPanelMsg(1)
            tmAutoRead.Enabled = True
        Catch ex As Exception
            tmAutoRead.Enabled = True
            CLS99999.FncRebootErrMsg("DigiV00109F.CmdView_Click", Err.Description, "")

        End Try

    End Sub

    ''' <summary>
    ''' Drops every collected run. The grid goes back to its header row, the path list to one empty
    ''' slot and the counter to 0.
    ''' </summary>
    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        Dim stErrMsg As String = ""

        Try
            tmAutoRead.Enabled = False

            FlxRunList.Rows.Count = 1
            ' The one slot left here holds Nothing, and FncReadData skips it because File.Exists
            ' returns False for Nothing.
            ReDim CLS99999.dtsFileList(0)
            lFileCount = 0
            CmdSelect.Enabled = False
            CmdView.Enabled = False

            tmAutoRead.Enabled = True
        Catch ex As Exception
            tmAutoRead.Enabled = True
            CLS99999.FncRebootErrMsg("DigiV00109F.CmdClear_Click", Err.Description, "")
        End Try

    End Sub
    '以降追加関数
    Private Function FncReadData() As Boolean
        ' Builds one tbFlex entry for each listed file that still exists and whose option data and
        ' basic info both read without error.
        Dim stErrMsg As String = ""
        Dim daUndefined As Date = CType("1970/01/01 00:00:00", Date)
        Dim lCnt As Long = 0
        Dim iRet As Integer
        Dim lFileCnt As Long

        ' Stays False only when an exception ends the loop. Skipped files do not change the
        ' result.
        FncReadData = False
        Try
            ' tbFlex is never Nothing after this, so later code can loop over it without a
            ' Nothing check.
            ReDim tbFlex(-1)
            For lFileCnt = 0 To CLS99999.dtsFileList.Length - 1
                ' Files that no longer exist or cannot be read are skipped. lCnt counts only the
                ' files listed, so tbFlex indexes can differ from dtsFileList indexes.
                If System.IO.File.Exists(CLS99999.dtsFileList(lFileCnt)) Then
                    '----2005/01/25------------------
                    iRet = DigiV99999.DTSA_OptionDataRead(CLS99999.dtsFileList(lFileCnt))
                    ' A failed read is reported and the file left out, so that no row shows what
                    ' the basic info table still holds from another file.
                    If iRet <> 0 Then
                        CLS99999.FncDLLErr(iRet)
                        Continue For
                    End If

                    ' Fills the shared basic info table with the file just read by
                    ' DTSA_OptionDataRead. Each field below is taken from it.
                    iRet = DigiV99999.DTSA_GetOpt_BasicInfo(CLS99999.grOPTDATA_BASICINFO_TBL)
                    If iRet <> 0 Then
                        CLS99999.FncDLLErr(iRet)
                        Continue For
                    End If

                    '----2005/01/25------------------

                    ReDim Preserve tbFlex(lCnt)

                    ' 2019/10/02 運輸局提示 (２) Start
                    Call CLS99999.SubOtherMuteSet(Me.Name, 1, 2, Nothing, stErrMsg)
                    ' 2019/10/02 運輸局提示 (２) End

                    tbFlex(lCnt).sDriverNM = CLS99999.grOPTDATA_BASICINFO_TBL.szDriverName
                    ' Codes are padded to eight digits, so 1234 becomes 00001234.
                    tbFlex(lCnt).sDriverCD = Format(CLS99999.grOPTDATA_BASICINFO_TBL.lDriverCode, "00000000")
                    tbFlex(lCnt).sCarNM = CLS99999.grOPTDATA_BASICINFO_TBL.szCarName
                    tbFlex(lCnt).sCarCD = Format(CLS99999.grOPTDATA_BASICINFO_TBL.lCarCode, "00000000")
                    ' The start, end and read times are seconds added to daUndefined, each written
                    ' as yyyy/MM/dd HH:mm:ss.
                    tbFlex(lCnt).sTimeS = Format(DateAdd(DateInterval.Second, CLS99999.grOPTDATA_BASICINFO_TBL.lRecStartTime, daUndefined), "yyyy/MM/dd HH:mm:ss")
                    tbFlex(lCnt).sTimeE = Format(DateAdd(DateInterval.Second, CLS99999.grOPTDATA_BASICINFO_TBL.lRecEndTime, daUndefined), "yyyy/MM/dd HH:mm:ss")
                    tbFlex(lCnt).sTimeRead = Format(DateAdd(DateInterval.Second, CLS99999.grOPTDATA_BASICINFO_TBL.lReadTime, daUndefined), "yyyy/MM/dd HH:mm:ss")
                    ' The distance counter difference is multiplied by ten before conversion. On
                    ' the next line the top speed is divided by ten, so 853 is shown as 85.3.
                    tbFlex(lCnt).sDistance = CLS99999.FncChangeKyori((CLS99999.grOPTDATA_BASICINFO_TBL.lRecEndDistance - CLS99999.grOPTDATA_BASICINFO_TBL.lRecStartDistance) * 10, 0)
                    '----2005/01/25------------------
                    tbFlex(lCnt).sTopSpeed = Format(CLS99999.grOPTDATA_BASICINFO_TBL.lMaxSpd_Low / 10, "##0.0") 'km/h
                    ' Same three characters as the auto-print branch uses: those ending four from
                    ' the end of the path.
                    tbFlex(lCnt).sEdaNo = CLS99999.dtsFileList(lFileCnt).Substring(CLS99999.dtsFileList(lFileCnt).Length - 7, 3)
                    lCnt += 1
                End If
            Next lFileCnt
            ' Reaching this line means every listed file was tried, whether it was read or
            ' skipped.
            FncReadData = True
        Catch ex As Exception

            CLS99999.FncRebootErrMsg("DigiV00109F.FncReadData", Err.Description, "")
        End Try
    End Function
    ''' <summary>
    ''' Clears the grid and then refills it from tbFlex. Unlike showList, it parses each time
    ''' through CDate and writes it back out in one fixed format.
    ''' </summary>
    Public Sub showJournal()

        Dim i As Long

        Try
            FlxRunList.Rows.Count = 1
            For i = 0 To tbFlex.Length - 1
                FlxRunList.Rows.Add()
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 0, tbFlex(i).sDriverNM)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 1, tbFlex(i).sDriverCD)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 2, tbFlex(i).sCarNM)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 3, tbFlex(i).sCarCD)
                ' CDate throws on a time string it cannot parse, and the Catch block then leaves
                ' the grid filled only up to that row.
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 4, CDate(tbFlex(i).sTimeS).ToString("yyyy/MM/dd HH:mm:ss")) '開始時分秒追加 2005/01/26
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 5, CDate(tbFlex(i).sTimeE).ToString("yyyy/MM/dd HH:mm:ss")) '終了時分秒追加 2005/01/26
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 6, CDate(tbFlex(i).sTimeRead).ToString("yyyy/MM/dd HH:mm:ss")) '読込み時分秒追加 2005/01/26
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 7, tbFlex(i).sDistance)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 8, tbFlex(i).sTopSpeed)
                FlxRunList.SetData((FlxRunList.Rows.Count - 1), 9, tbFlex(i).sEdaNo)
            Next

        Catch ex As Exception

            CLS99999.FncRebootErrMsg("DigiV00109F.showJournal", Err.Description, "")

        End Try

    End Sub

    ''' <summary>
    ''' Replaces the form that the field was given at construction with the caller's instance.
    ''' </summary>
    Public Sub Instance(ByVal frm As DigiV00102F)

        Try
            Me.DigiV00102F = frm
        Catch ex As Exception

            CLS99999.FncRebootErrMsg("DigiV00102F.Instance", Err.Description, "")

        End Try

    End Sub

    ''' <summary>
    ''' A value of 0 shows the panel and the wait cursor, and any other value hides it and restores
    ''' the default cursor.
    ''' </summary>
    Private Sub showPanelMsg(ByVal pFlg As Integer)

        Try
            If pFlg = 0 Then
                '--パネルを表示
                PnlMsg.Visible = True
                LblMsg.Refresh()
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            Else
                '--パネルを非表示
                PnlMsg.Visible = False

                Me.Cursor = System.Windows.Forms.Cursors.Default

            End If
            ' Forces an immediate repaint, because the work that follows runs on the UI thread and
            ' the panel would otherwise only appear once that work finished.
            Refresh()
        Catch ex As Exception

            CLS99999.FncRebootErrMsg("DigiV00109F.showPanelMsg", Err.Description, "")

        End Try
    End Sub
    ''' <summary>
    ''' The same show and hide behaviour as showPanelMsg, but for the print panel, PnlMsgP.
    ''' </summary>
    Private Sub showPanelMsgP(ByVal pFlg As Integer)

        Try
            If pFlg = 0 Then
                '--パネルを表示
                PnlMsgP.Visible = True
                LblMsgP.Refresh()
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            Else
                '--パネルを非表示
                PnlMsgP.Visible = False

                Me.Cursor = System.Windows.Forms.Cursors.Default

            End If
            Refresh()
        Catch ex As Exception

            CLS99999.FncRebootErrMsg("DigiV00109F.showPanelMsgP", Err.Description, "")

        End Try
    End Sub

    ''' <summary>
    ''' Closes the driver session opened in the Load handler, using the same window handle. Any
    ''' non-zero result is only reported, and the form still closes.
    ''' </summary>
    Private Sub DigiV00109F_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim iRet As Integer
        iRet = DigiV99999.DTSA_Close(CInt(Me.Handle))
        If iRet <> 0 Then
            CLS99999.FncDLLErr(iRet)
        End If
    End Sub
End Class

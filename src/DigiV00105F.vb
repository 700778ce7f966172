''' <summary>
''' Lists a set of run records in the FlxRunList grid, and lets the user open one in the DigiV00200F
''' dialog or send the selected ones to fncStartNippo in paper mode. The caller supplies the rows
''' through setParam and the search form through Instance before the form loads, and Load then fills
''' the grid from tbFlex via showList. Opening a row copies its codes, start time and branch number
''' into shared CLS99999 fields, loads the matching data and shows the dialog. It then rebuilds
''' tbFlex from CLS99999.gdtBasic with FncReadData and redraws the grid through showJournal. Grid
''' row 0 is the header, so data rows start at 1.
''' </summary>
Public Class DigiV00105F

    ''' <summary>
    ''' Rows shown in the grid, one element per data row; filled by setParam and rebuilt by
    ''' FncReadData. Element i appears at grid row i + 1 because row 0 is the header.
    ''' </summary>
    Private tbFlex() As DigiV00102F.RUNLIST_TBL   'FlexItem
    Private strDriverCD_PAM As String
    Private lRet As Long
    ''' <summary>
    ''' Search form whose last criteria FncReadData reuses; Instance replaces the instance created
    ''' here with the caller's form.
    ''' </summary>
    Private DigiV00102F As New DigiV00102F      '運行リスト検索フォーム

    Private plRWNo As Integer

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' setParam must have run before this, because showList reads tbFlex.
    ''' </summary>
    Private Sub DigiV00105F_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sECMD As String = ""

        Try
            ''各種コントロール色付け
            Call submain.CLS99999.FncFormCtlMuteSet(Me, sECMD)

            CmdView.Font = New System.Drawing.Font(Me.CmdView.Font.Name, Me.CmdView.Font.Size, System.Drawing.FontStyle.Bold)
            '''printbutton
            CmdSelect.Font = New System.Drawing.Font(Me.CmdSelect.Font.Name, Me.CmdSelect.Font.Size, System.Drawing.FontStyle.Bold)
            '''返る
            CmdEnd.Font = New System.Drawing.Font(Me.CmdEnd.Font.Name, Me.CmdEnd.Font.Size, System.Drawing.FontStyle.Bold)
            LblExplanation.Font = New System.Drawing.Font(Me.LblExplanation.Font.Name, Me.LblExplanation.Font.Size, System.Drawing.FontStyle.Bold)
            LblMsg.Font = New System.Drawing.Font(Me.LblMsg.Font.Name, Me.LblMsg.Font.Size, System.Drawing.FontStyle.Bold)
            LblMsgP.Font = New System.Drawing.Font(Me.LblMsgP.Font.Name, Me.LblMsgP.Font.Size, System.Drawing.FontStyle.Bold)
            ''flex1
            Me.FlxRunList.Rows.Count = 1
            showList()
            ' A count of 1 means only the header remains, i.e. tbFlex was empty, so there is
            ' nothing to print.
            If Me.FlxRunList.Rows.Count <= 1 Then
                Me.CmdSelect.Enabled = False
            End If

            ' The panels stay hidden until showPanelMsg or showPanelMsgP shows them.
            Me.PnlMsg.Visible = False
            Me.PnlMsgP.Visible = False

            ''初期カーソル設定
            CmdView.Focus()

        Catch ex As Exception
            Call submain.CLS99999.FncRebootErrMsg("DigiV00105F.DigiV00105F_Load", Err.Description, "")

        End Try
    End Sub

    ''' <summary>
    ''' Appends one grid row per tbFlex element without clearing first. Columns 0 to 9 hold driver
    ''' name, driver code, car name, car code, start, end, read time, distance, top speed and branch
    ''' number, and CmdView_Click and CmdSelect_Click read values back by these indexes.
    ''' </summary>
    Public Sub showList()
        Dim lCount As Long
        Try
            'flexGridに表示
            For lCount = 0 To tbFlex.Length - 1

                '"運転者名" '"車名" '"開始年月日時分秒" '"終了年月日時分秒" '"読込日時" '"走行距離" '"最高速度" '"枝番"
                Me.FlxRunList.Rows.Add()
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 0, tbFlex(lCount).sDriverNM)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 1, tbFlex(lCount).sDriverCD)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 2, tbFlex(lCount).sCarNM)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 3, tbFlex(lCount).sCarCD)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 4, tbFlex(lCount).sTimeS)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 5, tbFlex(lCount).sTimeE)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 6, tbFlex(lCount).sTimeRead)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 7, tbFlex(lCount).sDistance)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 8, tbFlex(lCount).sTopSpeed)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 9, tbFlex(lCount).sEdaNo)
            Next

        Catch ex As Exception
            Call submain.CLS99999.FncRebootErrMsg("DigiV00105F.showList", Err.Description, "")


        End Try


    End Sub

    ''' <summary>
    ''' Copies the caller's rows into tbFlex one by one, growing the array on each pass; an empty
    ''' sTable leaves tbFlex as a zero-length array, so showList adds no rows.
    ''' </summary>
    Public Sub setParam(ByVal sTable() As DigiV00102F.RUNLIST_TBL)
        Dim lCount As Long

        Try
            ReDim tbFlex(-1)
            For lCount = 0 To sTable.Length - 1
                ReDim Preserve tbFlex(lCount)
                tbFlex(lCount) = sTable(lCount)

            Next

        Catch ex As Exception
            Call submain.CLS99999.FncRebootErrMsg("DigiV00105F.setParam", Err.Description, "")


        End Try
    End Sub

    ''' <summary>
    ''' Sends each selected grid row, one at a time, to fncStartNippo in paper mode. sExpRowOne has
    ''' a single element that is overwritten for each row, so every call carries one row. The second
    ''' argument is True only when exactly one row is selected. Columns 4 and 5 go through CDate, so
    ''' they must hold readable dates.
    ''' </summary>
    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        Dim Ret As Integer = 0 '関数戻り値
        Dim WkMaxRowCnt As Integer = 0  'FlxList行数
        Dim lngFCnt As Integer = 0  ''処理行数
        Dim sExpRowOne() As DigiV99999.StcNippo
        Try
            ReDim sExpRowOne(0)
            WkMaxRowCnt = Me.FlxRunList.Rows.Count ''一覧のデータ数

            For lngFCnt = 0 To WkMaxRowCnt - 1
                If FlxRunList.Rows(lngFCnt).Selected = True Then
                    With Me.FlxRunList
                        sExpRowOne(0).StrDriverCD = .GetData(lngFCnt, 1).ToString
                        sExpRowOne(0).StrCarCD = .GetData(lngFCnt, 3).ToString
                        sExpRowOne(0).DatTimeS = CDate(.GetData(lngFCnt, 4))
                        sExpRowOne(0).DatTimeE = CDate(.GetData(lngFCnt, 5))
                        sExpRowOne(0).StrEdaNo = .GetData(lngFCnt, 9).ToString
                    End With

                    ' The print panel and wait cursor are shown for the length of each call and
                    ' hidden afterwards.
                    Call showPanelMsgP(0)
                    If Me.FlxRunList.Rows.Selected.Count = 1 Then
                        Ret = CLS99999.fncStartNippo(sExpRowOne, True, DigiV99999.PipeMode.Paper, 24)
                    Else
                        Ret = CLS99999.fncStartNippo(sExpRowOne, False, DigiV99999.PipeMode.Paper, 24)
                    End If
                    Call showPanelMsgP(1)
                End If
            Next

        Catch ex As Exception
            Call submain.CLS99999.FncRebootErrMsg("DigiV00105F.CmdSelect_Click", Err.Description, "")


        End Try

    End Sub

    ''' <summary>
    ''' Clamps the form height to the primary screen's working area, kept between 738 and 768
    ''' pixels: a 1040-pixel area gives 768, a 720-pixel area gives 738, and a 750-pixel area gives
    ''' 750.
    ''' </summary>
    Private Sub TimSize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimSize.Tick
        Try
            Dim screenBounds As Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
            If screenBounds.Height > 768 Then
                Me.Height = 768
            ElseIf screenBounds.Height < 738 Then
                Me.Height = 738
            Else
                Me.Height = screenBounds.Height
            End If

        Catch ex As Exception
            Call submain.CLS99999.FncRebootErrMsg("DigiV00105F.TimSize_Tick", Err.Description, "")


        End Try
    End Sub

    ''' <summary>
    ''' Handles both the button and a double-click on the grid. FncBinFileToDataTable gets the row's
    ''' start time as both ends of its range, plus its branch number. Afterwards the list is
    ''' reloaded and the cursor returns to the same run.
    ''' </summary>
    Private Sub CmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdView.Click, FlxRunList.DoubleClick
        Dim sECMD As String = ""
        Dim i As Integer

        Try
            ' Row 0 is the header and a negative value means no current row, so in either case
            ' there is nothing to open.
            If Me.FlxRunList.Row <= 0 Then
                Exit Sub
            End If

            With FlxRunList
                CLS99999.gStrJyomuinCd = .GetData(.Row, 1).ToString
                CLS99999.gStrSyaryoCd = .GetData(.Row, 3).ToString
                ' The start time comes from column 4. The next step turns the column 9 branch
                ' number into three digits, so a cell holding 7 becomes "007".
                CLS99999.gdtKaisiYMD = CDate(FlxRunList.GetData(.Row, 4))
                ' 枝番3桁化対応
                CLS99999.gStrEdaNo = Format(CType(.GetData(.Row, 9), Integer), "000")
            End With

            ' The busy panel stays up through the load, the dialog and the reload, and is cleared
            ' at the end or when the load fails.
            Call showPanelMsg(0)
            '即時データの索引

            If CLS99999.FncBinFileToDataTable(CLS99999.gStrJyomuinCd, CLS99999.gStrSyaryoCd, CLS99999.gdtKaisiYMD, CLS99999.gdtKaisiYMD, CLS99999.gStrEdaNo, sECMD, 0) = False Then
                CLS99999.FncReadErrMsg("00013", sECMD)
                Call showPanelMsg(1)
                Exit Sub
            End If

            ' The start time (column 4) and read time (column 6) of the opened row are saved so
            ' the same run can be found again after the grid is rebuilt.
            CLS99999.gstrSelectedRowList1 = Me.FlxRunList.Rows(Me.FlxRunList.Row)(4)
            CLS99999.gstrSelectedRowList2 = Me.FlxRunList.Rows(Me.FlxRunList.Row)(6)

            '単発ジャーナル表示へ処理分岐
            DigiV00200F.ShowDialog()
            DigiV00200F.Dispose()

            ''単発ジャーナル一覧再表示
            If Me.FncReadData() = True Then
                ' The grid is redrawn only when FncReadData succeeded; otherwise the old rows
                ' stay.
                showJournal()
            End If

            ' Defaults to the first data row, then moves to the first row whose start and read
            ' times match the saved pair; if none match, row 1 stays current.
            If Me.FlxRunList.Rows.Count > 1 Then
                Me.FlxRunList.Row = 1
                FlxRunList.Col = 0
                For i = 1 To Me.FlxRunList.Rows.Count - 1
                    If CLS99999.gstrSelectedRowList1 = Me.FlxRunList.Rows(i)(4) And CLS99999.gstrSelectedRowList2 = Me.FlxRunList.Rows(i)(6) Then
                        Me.FlxRunList.Row = i
                        Exit For
                    End If
                Next
                Me.FlxRunList.Select()
            End If
            Call Me.showPanelMsg(1)

        Catch ex As Exception
            Call submain.CLS99999.FncRebootErrMsg("DigiV00105F.CmdView_Click", Err.Description, "")

        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds tbFlex from CLS99999.gdtBasic using the driver code, car code and date range last
    ''' used on the search form, and returns True only when the load and the whole loop finish. A
    ''' failed FncBinFileToDataTable shows message 00013 and returns False with tbFlex untouched. An
    ''' exception is reported and also returns False, possibly leaving tbFlex partly rebuilt.
    ''' </summary>
    Private Function FncReadData() As Boolean

        Dim sECMD As String = ""
        Dim sCarCD As String    '車 No.    
        Dim sDriverCD As String '乗務員Code
        Dim datTimeE As Date    '終了日付
        Dim datTimeS As Date    '開始日付

        FncReadData = False

        '以降、データ表示の処理
        Try


            sDriverCD = Me.DigiV00102F.sDriverCDold
            sCarCD = Me.DigiV00102F.sCarCDold
            datTimeE = Me.DigiV00102F.datTimeEold
            datTimeS = Me.DigiV00102F.datTimeSold

            '日付・乗務員・車コード指定の場合は即時データよりデータを索た後に配列に格納する
            '即時データの索引
            If CLS99999.FncBinFileToDataTable(sDriverCD, sCarCD, datTimeS, datTimeE, "", sECMD, 1) = False Then
                CLS99999.FncReadErrMsg("00013", sECMD)
                Exit Function
            End If

            Dim RowCrew() As System.Data.DataRow
            Dim lngFCnt As Long ''基本データ
            Dim msgAry() As String  '0:前 1:後

            ' tbFlex is cleared first, so it ends with exactly gdtBasic.Count elements, in
            ' gdtBasic order.
            ReDim tbFlex(-1)
            For lngFCnt = 0 To CLS99999.gdtBasic.Count - 1

                ReDim Preserve tbFlex(lngFCnt)

                '未登録の労務員かどうかのチェック 2012.08.30 労務員マスタ存在なし対応
                RowCrew = CLS99999.gdtCrew.Select("JyoumuinCd = " & CLS99999.gdtBasic(lngFCnt).DriverCode.ToString)
                ' SubOtherMuteSet refills msgAry on each pass. Its comment says element 0 goes
                ' before and element 1 after the code of an unregistered driver or car.
                msgAry = Nothing
                '「%」と「」に置き替える文字列取得
                Call CLS99999.SubOtherMuteSet(Me.Name, 1, 2, msgAry, sECMD)

                ' An empty result from gdtCrew means the driver code has no master row, so the
                ' name is built from msgAry(0), the code padded to eight digits, and msgAry(1);
                ' code 123 shows as "00000123" between the two strings.
                If RowCrew.Length <> 0 Then
                    tbFlex(lngFCnt).sDriverNM = CLS99999.gdtBasic(lngFCnt).DriverName
                Else
                    tbFlex(lngFCnt).sDriverNM = msgAry(0) & CLS99999.gdtBasic(lngFCnt).DriverCode.ToString("00000000") & msgAry(1)
                End If
                '"運転者名" 
                tbFlex(lngFCnt).sDriverCD = CLS99999.gdtBasic(lngFCnt).DriverCode.ToString    '"運転者ｺｰﾄﾞ" 
                '未登録の車両ﾏｽﾀかどうかのチェック '
                RowCrew = CLS99999.gdtCar.Select("SyaryoNo = " & CLS99999.gdtBasic(lngFCnt).CarCode.ToString)

                ' Uses the same fallback for cars missing from gdtCar, padding the code text to
                ' eight characters with leading zeros.
                If RowCrew.Length <> 0 Then
                    tbFlex(lngFCnt).sCarNM = CLS99999.gdtBasic(lngFCnt).CarName
                Else
                    '車両未登録
                    tbFlex(lngFCnt).sCarNM = msgAry(0) & CLS99999.gdtBasic(lngFCnt).CarCode.ToString.PadLeft(8, "0"c) & msgAry(1)
                End If
                tbFlex(lngFCnt).sCarCD = CLS99999.gdtBasic(lngFCnt).CarCode.ToString      '"車籍No." 
                ' The times are stored as yyyy/MM/dd HH:mm:ss text, which showJournal parses back
                ' with CDate.
                tbFlex(lngFCnt).sTimeS = CLS99999.gdtBasic(lngFCnt).RecStart.ToString("yyyy/MM/dd HH:mm:ss") '"開始年月日・時分秒" 
                tbFlex(lngFCnt).sTimeE = CLS99999.gdtBasic(lngFCnt).RecEnd.ToString("yyyy/MM/dd HH:mm:ss")  '"終了年月日・時分秒" 
                tbFlex(lngFCnt).sTimeRead = CLS99999.gdtBasic(lngFCnt).ReadDate.ToString("yyyy/MM/dd HH:mm:ss")    '"読込日・時分秒" 
                ' The end reading minus the start reading is passed to FncChangeKyori; for
                ' example, readings 1200 and 1500 pass 300.
                tbFlex(lngFCnt).sDistance = CLS99999.FncChangeKyori(CLS99999.gdtBasic(lngFCnt).RecEndDistance - CLS99999.gdtBasic(lngFCnt).RecStartDistance, 0)     '"走行距離" 
                tbFlex(lngFCnt).sTopSpeed = CLS99999.gdtBasic(lngFCnt).GeneralMaxSpeed.ToString    '"最高速度" 
                ' The branch number is padded to three characters, so 5 becomes "005", the same
                ' form CmdView_Click produces.
                tbFlex(lngFCnt).sEdaNo = CLS99999.gdtBasic(lngFCnt).SearchEdaNo.ToString.PadLeft(3, "0"c) '枝番
            Next
            FncReadData = True


        Catch ex As Exception
            Call submain.CLS99999.FncRebootErrMsg("DigiV00105F.FncReadData", Err.Description, "")
        End Try

    End Function
    ''' <summary>
    ''' Unlike showList, clears the grid to its header row before appending. The three times go
    ''' through CDate and back to yyyy/MM/dd HH:mm:ss, so a time CDate cannot read stops the redraw
    ''' at that row and goes to the error handler.
    ''' </summary>
    Public Sub showJournal()
        Dim lCount As Long
        Try


            Me.FlxRunList.Rows.Count = 1
            'flexGridに表示
            For lCount = 0 To tbFlex.Length - 1

                '"運転者名" '"車名" '"開始年月日時分秒" '"終了年月日時分秒" '"読込日時" '"走行距離" '"最高速度" '"枝番"
                Me.FlxRunList.Rows.Add()
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 0, tbFlex(lCount).sDriverNM)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 1, tbFlex(lCount).sDriverCD)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 2, tbFlex(lCount).sCarNM)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 3, tbFlex(lCount).sCarCD)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 4, CDate(tbFlex(lCount).sTimeS).ToString("yyyy/MM/dd HH:mm:ss"))
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 5, CDate(tbFlex(lCount).sTimeE).ToString("yyyy/MM/dd HH:mm:ss"))
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 6, CDate(tbFlex(lCount).sTimeRead).ToString("yyyy/MM/dd HH:mm:ss"))
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 7, tbFlex(lCount).sDistance)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 8, tbFlex(lCount).sTopSpeed)
                Me.FlxRunList.SetData(Me.FlxRunList.Rows.Count - 1, 9, tbFlex(lCount).sEdaNo)
            Next

        Catch ex As Exception
            Call submain.CLS99999.FncRebootErrMsg("DigiV00105F.showJournal", Err.Description, "")


        End Try

    End Sub


    ''' <summary>
    ''' Stores the caller's search form so FncReadData reads the driver, car and dates of that
    ''' form's last search.
    ''' </summary>
    Public Sub Instance(ByVal frm As DigiV00102F)
        Try
            Me.DigiV00102F = frm

        Catch ex As Exception
            Call submain.CLS99999.FncRebootErrMsg("DigiV00102F.Instance", Err.Description, "")


        End Try
    End Sub

    ''' <summary>
    ''' Shows the loading panel and wait cursor when pFlg is 0, and hides them for any other value.
    ''' Refreshing the label and the form repaints them at once, so they appear before the blocking
    ''' work that follows on the same thread.
    ''' </summary>
    Private Sub showPanelMsg(ByVal pFlg As Integer)

        Try
            If pFlg = 0 Then
                Me.PnlMsg.Visible = True
                Me.LblMsg.Refresh()

                Me.Cursor = Cursors.WaitCursor
            Else
                Me.PnlMsg.Visible = False
                Me.Cursor = Cursors.Default
            End If
            Me.Refresh()


        Catch ex As Exception
            Call submain.CLS99999.FncRebootErrMsg("DigiV00105F.showPanelMsg", Err.Description, "")

        End Try

    End Sub

    ''' <summary>
    ''' Works the same way as showPanelMsg, but for the print panel PnlMsgP used by CmdSelect_Click.
    ''' </summary>
    Private Sub showPanelMsgP(ByVal pFlg As Integer)

        Try
            If pFlg = 0 Then
                Me.PnlMsgP.Visible = True
                Me.LblMsgP.Refresh()

                Me.Cursor = Cursors.WaitCursor
            Else
                Me.PnlMsgP.Visible = False
                Me.Cursor = Cursors.Default
            End If
            Me.Refresh()


        Catch ex As Exception
            Call submain.CLS99999.FncRebootErrMsg("DigiV00105F.showPanelMsgP", Err.Description, "")

        End Try

    End Sub

End Class

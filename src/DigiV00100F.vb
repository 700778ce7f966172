' Runs the main menu window: loading it decides which buttons may be used, and each button either
' opens another modal form or drives the card reader functions in DigiV99999. Load first checks
' the twelve administrator names and the sign-in dialog, then calls DTSA_Open and records the
' result in bDllInit. That flag later tells FormClosing, and the early exit when no company name
' is set, whether DTSA_Close is needed. Card reading fills CLS99999.plSaveFileNum and
' CLS99999.dtsFileList before showing DigiV00108F. Card initialization reports the DTSA_CardInit
' result through the CLS99999 message helpers. The field lRet carries the last library result
' between these steps.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Public Class DigiV00100F
    '****************************************************************************************************
    '*  機能      :   メイン画面
    '*  返り値    :   なし
    '*  備考      :   Form Load からコールされます
    '****************************************************************************************************

    '戻り値の定義   DLLの戻り値は省略
    Const OK = 0&           '正常終了
    Const NOCARD = 1000&    'カード未挿入
    Const SAMECARD = 1001&  '同一ID
    Const OTHERCARD = 1002& '他車カード（違うリーダー）
    Const CARDOUT = 1003&   'データ作成中にカードを外された

    Const DIFFCARD = 2000&  '他車カード（同じリーダー）
    Const DATAEXIST = 2021& '読み込み済みデータ

    Const INIREADERR = 4100&    'Ini設定が不正

    Const PRMERR = 8000&      '不正なパラメータ

    Const NORW = 9000&          'デバイス検出NG
    Const NOUSBRW2 = 9010&      'デバイス予約済
    Const NOINIT = 9020&        '初期化未済
    Const MEMGETERR = 9030&     'メモリ確保失敗

    ''' <summary>
    ''' One row of daily report data from a card read; every value, the times and the distance
    ''' included, is kept as a String.
    ''' </summary>
    Public Structure NIPPOLIST_TBL  'カード読み込み時の日報TBL
        Dim sCarNM As String    '車名
        Dim sCarCD As String    '車輌コード
        Dim sStartTime As String '出庫時間
        Dim sEndTime As String  '入庫時間
        Dim sReadTime As String 'データ読込日時
        Dim sDistance As String '走行距離
        Dim sSpeed As String    '最高速度
        Dim sScore As String    '点数
        Dim sEdaNo As String    '枝番
    End Structure

    Dim tbNippoList() As NIPPOLIST_TBL
    ''' <summary>
    ''' Set True only when DTSA_Open returns OK. Both places that call DTSA_Close test it first, so
    ''' a reader that failed to open is never closed.
    ''' </summary>
    Dim bDllInit As Boolean
    ''' <summary>
    ''' Last result of a DigiV99999 call, shared by Load, CmdCardRead_Click and subCardInit.
    ''' FormClosing declares its own Integer lRet, which hides this field there.
    ''' </summary>
    Dim lRet As Long
    Dim plRWNo As Integer   ' the reader number passed to DTSA_Open and DTSA_CardRead
    Dim strCompNM() As String
    Declare Function PostMessageA Lib "user32.dll" _
        (ByVal hwd As Integer, _
        ByVal Msg As Integer, _
        ByVal wParam As Integer, _
        ByVal lParam As Integer) As Integer
    Declare Function FindWindowA Lib "user32.dll" _
        (ByVal strClassName As String, _
        ByVal strWindowName As String) As Integer
    Dim strMapBtn As String = ""
    '********************************************************************************
    '***     処理名  ：　ﾌｫｰﾑｵｰﾌﾟﾝ時の処理                         ***
    '***     機能    :                                                            ***
    '********************************************************************************
    Private Sub DigiV00100F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any exception in the steps below goes to FncRebootErrMsg, and the steps after the
        ' failing one do not run, so labels or folders may be left only partly handled.
        Dim strMsg2 As String = ""

        Dim strCheck() As String = Nothing

        Dim a As Integer
        Dim strFolderOrg1 As String
        Dim sFoldersOrg() As String
        Try
            ' When all twelve administrator names are blank after trimming, no sign-in dialog is
            ' shown. Only the buttons in this list are disabled, so CmdManagementAdmin and CmdEnd
            ' stay usable.
            If CLS99999.grGeneral.StrAdminName1.Trim = "" _
           And CLS99999.grGeneral.StrAdminName2.Trim = "" _
           And CLS99999.grGeneral.StrAdminName3.Trim = "" _
           And CLS99999.grGeneral.StrAdminName4.Trim = "" _
           And CLS99999.grGeneral.StrAdminName5.Trim = "" _
           And CLS99999.grGeneral.StrAdminName6.Trim = "" _
           And CLS99999.grGeneral.StrAdminName7.Trim = "" _
           And CLS99999.grGeneral.StrAdminName8.Trim = "" _
           And CLS99999.grGeneral.StrAdminName9.Trim = "" _
           And CLS99999.grGeneral.StrAdminName10.Trim = "" _
           And CLS99999.grGeneral.StrAdminName11.Trim = "" _
           And CLS99999.grGeneral.StrAdminName12.Trim = "" Then
                CmdCardRead.Enabled = False '警告メッセージはスキップ
                CmdReport.Enabled = False
                CmdCardInit.Enabled = False
                CmdManagementData.Enabled = False
                CmdManagementCrew.Enabled = False
                CmdManagementCar.Enabled = False
                CmdManagementCompany.Enabled = False
                '管理者登録後に表示
            Else
                ' gIntKanriNo is cleared before the dialog, so a value still zero afterwards means
                ' DigiV00103F set none and the form closes.
                CLS99999.gIntKanriNo = 0
                '管理者差込み用のフォームを呼び出す（この処理後に通常の呼出し処理を再開）
                Using DigiV00103F As New DigiV00103F
                    DigiV00103F.ShowDialog()
                End Using
                If CLS99999.gIntKanriNo = 0 Then
                    ' DTSA_Open has not run yet at this point, so bDllInit is still False and
                    ' FormClosing skips DTSA_Close.
                    Close()
                    Exit Sub
                End If
            End If


            '帳票データ読込機能チェック
            lRet = DigiV99999.DTSA_Open(Me.Handle.ToInt32, plRWNo, CLS99999.gcIniName, "DigiUserSoft")
            ' On any failure, reading and initializing are disabled. CmdReport is disabled for
            ' every code except NORW, 9001 and NOUSBRW2. A button already disabled by the
            ' administrator check stays disabled either way.
            If lRet <> OK Then
                bDllInit = False
                '読込、初期化機能は停止
                CLS99999.FncDLLErr(lRet)
                CmdCardRead.Enabled = False
                CmdCardInit.Enabled = False
                If lRet <> NORW And lRet <> 9001 And lRet <> NOUSBRW2 Then
                    '帳票データ読込不可
                    CmdReport.Enabled = False
                End If
            Else
                bDllInit = True
            End If

            'コントロールの再設定関数
            Call CLS99999.FncFormCtlMuteSet(Me, strMsg2)

            ' A new Font is built from the old name and size so that only the style changes to
            ' bold.
            LblCompanyName.Font = New Font(LblCompanyName.Font.Name, LblCompanyName.Font.Size, FontStyle.Bold)
            lblVer.Font = New Font(lblVer.Font.Name, lblVer.Font.Size, FontStyle.Bold)
            'データの読み込み関数
            Call CLS99999.FncIniRead(strMsg2)
            ' DigiV01200F is used through its default instance here, so Dispose releases that
            ' shared instance. The company name is checked again after the dialog because it may
            ' still be blank.
            If Trim(CLS99999.grGeneral.StrCompanyName) = "" Then
                DigiV01200F.ShowDialog()
                DigiV01200F.Dispose()
                If Trim(CLS99999.grGeneral.StrCompanyName) = "" Then
                    ' Dispose raises no FormClosing, so the card DLL is closed here.
                    If bDllInit Then DigiV99999.DTSA_Close(Me.Handle.ToInt32)
                    Me.Dispose()
                    Exit Sub
                End If
            End If

            ' The label's design text must contain a comma. Part 0 is the prefix for the company
            ' name and part 1 the prefix for the branch name; without a comma, strCompNM(1) throws
            ' and the Catch handles it.
            strCompNM = Split(LblCompanyName.Text, ",")
            LblCompanyName.Text = strCompNM(0) & CLS99999.grGeneral.StrCompanyName
            If Trim(CLS99999.grGeneral.StrBranchName) <> "" Then
                LblCompanyName.Text = LblCompanyName.Text & "　　" & strCompNM(1) & CLS99999.grGeneral.StrBranchName
            End If

            '未削除の古いフォルダを削除する
            Dim dtDt As Date = DateAdd(DateInterval.Day, -CLS99999.grSetting.IntSavePeriod, Now)
            Dim strDt As String = dtDt.ToString("yyyyMMdd")
            strFolderOrg1 = Trim(CLS99999.grPathName.StrDataFolder) & "\Data\Public\RecData"
            ' If RecData does not exist, GetDirectories throws, the Catch reports it, and the
            ' version label below is not filled.
            sFoldersOrg = System.IO.Directory.GetDirectories(strFolderOrg1)
            For a = 0 To sFoldersOrg.Length - 1
                ' Folders are picked by the string order of their names, not by date. With a save
                ' period of 30, a folder whose name sorts before "today minus 30 days" as yyyyMMdd
                ' is deleted with its contents. A folder named exactly on the cutoff day is kept,
                ' and so is any longer name that starts with that day. Only the name is compared,
                ' whatever separator GetDirectories puts before it.
                If IO.Path.GetFileName(Trim(sFoldersOrg(a))) < strDt Then
                    ' The True argument deletes the folder with all its files and subfolders; a
                    ' locked file makes Delete throw and ends the loop early through the Catch.
                    System.IO.Directory.Delete(sFoldersOrg(a), True)
                End If
            Next

            'メッセージを再取得　ラベルに表示させる
            Call CLS99999.SubOtherMuteSet(Me.Name, 1, 3, strCheck, strMsg2)
            ' strCheck must hold at least three texts from SubOtherMuteSet. Each version part is
            ' padded to two digits, so version 1.2.15 shows text 0, "01", text 1, "02", text 2,
            ' "15". A build of 100 or more prints all its digits.
            lblVer.Text = strCheck(0) & Format(My.Application.Info.Version.Major, "00") & strCheck(1) & Format(My.Application.Info.Version.Minor, "00") & strCheck(2) & Format(My.Application.Info.Version.Build, "00")

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00100F.DigiV00100F_Load", Err.Description, "")
        End Try
    End Sub
    '************************************************************************************************
    '*　機能      :   フォーム終了時処理
    '*　返り値    :   なし
    '*　機能説明  :   Formの FormClosing イベントから呼ばれます
    '************************************************************************************************
    Private Sub DigiV00100F_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim lRet As Integer

        ' A failing DTSA_Close is only reported through FncDLLErr; e.Cancel is not set, so the
        ' form still closes.
        If bDllInit Then
            lRet = DigiV99999.DTSA_Close(Me.Handle.ToInt32)
            If lRet <> OK Then
                CLS99999.FncDLLErr(lRet)
            End If
        End If
    End Sub
    '****************************************************************************************************
    '*  機能      :   画面のサイズを取得し、画面比率を計算
    '*  返り値    :   なし
    '****************************************************************************************************
    Private Sub TimSize_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimSize.Tick
        Dim rect As System.Drawing.Rectangle

        Try
            rect = Screen.PrimaryScreen.WorkingArea

            ' Height is clamped to the range 738 to 768. A working area of 1040 gives 768, one of
            ' 720 gives 738, and one of 750 is used as it is.
            If rect.Height > 768 Then
                Me.Height = 768
            ElseIf rect.Height < 738 Then
                Me.Height = 738
            Else
                Me.Height = rect.Height
            End If
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00100F.TimSize_Tick", Err.Description, "")
        End Try
    End Sub
    '****************************************************************************************************
    '*  機能      :   カード読込みボタン押下時
    '*  返り値    :   なし
    '****************************************************************************************************
    Private Sub CmdCardRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCardRead.Click
        Dim lFileCount As Long
        Dim dtsFileName As System.Text.StringBuilder
        Dim dtsFilePath As System.Text.StringBuilder
        Try
            ' Both buffers get 260 characters, the usual Windows path length, for the library to
            ' write a file name or path into.
            dtsFileName = New System.Text.StringBuilder(260)
            lFileCount = 0

            dtsFilePath = New System.Text.StringBuilder(260)

            '読み込みダイアログを表示させる
            lblCardReadDialog.Visible = True
            ' Refresh paints the label now, because DTSA_CardRead runs on the UI thread and no
            ' paint messages are handled until it returns.
            Me.Refresh()

            ' The count is reset before the call, so a value still 0 afterwards means no file was
            ' saved. The loop below takes it as the number of saved files.
            CLS99999.plSaveFileNum = 0
            '読み込み関数
            lRet = DigiV99999.DTSA_CardRead(plRWNo, 1, CLS99999.plSaveFileNum, dtsFileName)

            '読み込みダイアログの解除
            lblCardReadDialog.Visible = False

            '再描画を行う
            Me.Refresh()
            If lRet <> OK Then
                ' When FncDLLErr returns False, the sub simply reaches its end, so both results
                ' leave the form waiting for the next click.
                If CLS99999.FncDLLErr(lRet) = True Then Exit Sub
            Else
                If CLS99999.plSaveFileNum = 0 Then
                    ' A successful read that saved no files is still reported, through FncDLLErr
                    ' with code 2020.
                    If CLS99999.FncDLLErr(2020) = True Then Exit Sub
                Else
                    'GET_FILE監視プロセスのファイル作成先を設定
                    'xml読み込み済みデータの場合は11が返されるので、それを除外otherVersionReadedData
                    ReDim CLS99999.dtsFileList(0)
                    ' File indexes start at 1 and list indexes at 0. With plSaveFileNum = 3 and
                    ' the second call failing, paths 1 and 3 go to entries 0 and 1, and lFileCount
                    ' ends at 2. The same StringBuilder is reused, so each path is copied out with
                    ' ToString before the next call.
                    For i As Long = 1 To CLS99999.plSaveFileNum
                        lRet = DigiV99999.DTSA_GetCardReadSaveFilePath(i, dtsFilePath)
                        If lRet = OK Or lRet = 11 Then
                            ' lFileCount counts the kept paths and is also the next free index.
                            ReDim Preserve CLS99999.dtsFileList(lFileCount)
                            CLS99999.dtsFileList(lFileCount) = dtsFilePath.ToString
                            lFileCount = lFileCount + 1
                        End If
                    Next

                    'GET_FILE監視プロセスが終了するまで表示
                    Using DigiV00108F As New DigiV00108F
                        ' ShowDialog blocks until DigiV00108F closes, so the menu stays inactive
                        ' while it runs.
                        DigiV00108F.ShowDialog()
                    End Using
                End If
            End If

        Catch ex As Exception
            '例外が発生した時の処理
            Call CLS99999.FncRebootErrMsg("DigiV00100F.CmdCardRead_Click", Err.Description, "")
            '読み込みダイアログの解除

            lblCardReadDialog.Visible = False

            '再描画を行う
            Me.Refresh()
        End Try

    End Sub
    '****************************************************************************************************
    '*  機能      :   乗務員管理ボタン押下時
    '*  返り値    :   なし
    '****************************************************************************************************
    Private Sub CmdManagementCrew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdManagementCrew.Click
        Try
            ' Each management form is created in a Using block, so it is disposed as soon as its
            ' modal dialog closes.
            Using DigiV00700F As New DigiV00700F
                DigiV00700F.ShowDialog()
            End Using
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00100F.CmdManagementCrew_Click", Err.Description, "")
        End Try
    End Sub
    '****************************************************************************************************
    '*  機能      :   車両管理ボタン押下時
    '*  返り値    :   なし
    '****************************************************************************************************
    Private Sub CmdManagementCar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdManagementCar.Click
        Try
            Using DigiV00800F As New DigiV00800F
                DigiV00800F.ShowDialog()
            End Using
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00100F.CmdManagementCar_Click", Err.Description, "")
        End Try

    End Sub
    '****************************************************************************************************
    '*  機能      :   管理者登録ボタン押下時
    '*  返り値    :   なし
    '****************************************************************************************************
    Private Sub CmdManagementAdmin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdManagementAdmin.Click
        Try
            Using DigiV00900F As New DigiV00900F
                DigiV00900F.ShowDialog()
            End Using
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00100F.CmdManagementAdmin_Click", Err.Description, "")
        End Try
    End Sub
    '****************************************************************************************************
    '*  機能      :   会社名・営業所名入力ボタン押下時
    '*  返り値    :   なし
    '****************************************************************************************************
    Private Sub CmdCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdManagementCompany.Click
        Try
            Using DigiV01200F As New DigiV01200F
                DigiV01200F.ShowDialog()
            End Using
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00100F.CmdCompany_Click", Err.Description, "")
        End Try
    End Sub
    '****************************************************************************************************
    '*  機能      :   カード初期化ボタン押下時
    '*  返り値    :   なし
    '****************************************************************************************************
    Private Sub CmdCardInit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCardInit.Click
        Dim strMsg As String = ""
        Dim strdata() As String = Nothing

        Try
            ' Modes 1 and 2 hand initialization to DigiV01300F. Every other mode asks here and
            ' then calls subCardInit directly.
            If CLS99999.grSetting.IntExecMode = 1 Or CLS99999.grSetting.IntExecMode = 2 Then
                Using DigiV01300F As New DigiV01300F
                    DigiV01300F.ShowDialog()
                End Using
            Else
                Call CLS99999.SubOtherMuteSet(Me.Name, 2, 1, strdata, strMsg)
                ' strdata(0) is the confirmation text from SubOtherMuteSet. Only a Yes answer
                ' starts initialization; No does nothing.
                If MessageBox.Show(strdata(0), CLS99999.gcMsgtitle, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    Call subCardInit()
                End If
            End If
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00100F.CmdCardInit_Click", Err.Description, "")
        End Try
    End Sub
    '****************************************************************************************************
    '*  機能      :   データ管理ボタン押下時
    '*  返り値    :   なし
    '****************************************************************************************************
    Private Sub CmdManagementData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdManagementData.Click
        Try
            ' Mode 1 opens DigiV01800F, and every other mode value, including 0 and 2, opens
            ' DigiV01810F.
            If CLS99999.grSetting.IntExecMode = 1 Then
                Using DigiV01800F As New DigiV01800F
                    DigiV01800F.ShowDialog()
                End Using
            Else
                Using DigiV01810F As New DigiV01810F
                    DigiV01810F.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00100F.CmdManagementData_Click", Err.Description, "")
        End Try
    End Sub
    '****************************************************************************************************
    '*  機能      :   帳票検索ボタン押下時
    '*  返り値    :   なし
    '****************************************************************************************************
    Private Sub CmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdReport.Click
        Try
            Using DigiV00102F As New DigiV00102F
                DigiV00102F.ShowDialog()
            End Using
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00100F.CmdReport_Click", Err.Description, "")
        End Try
    End Sub
    '********************************************************************************
    '***   処理名  ：   ｉniファイル更新処理                         ***
    '***   機能    :                                                              ***
    '********************************************************************************
    Private Sub Sub_UpdataIni(ByVal Sinidata As String)
        Dim strMsg2 As String = ""

        Try
            'iniファイル書き込み関数
            If CLS99999.FncIniUpdate(Sinidata, strMsg2) Then Exit Sub
            'ファイル設定の再読込  フォームの初期化等
            Call Sub_FormloadInf()
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00100F.Sub_UpdataIni", Err.Description, "")
        End Try
    End Sub
    '********************************************************************************
    '***   処理名  ：  フォームロード処理                              ***
    '***   機能    :                                              ***
    '********************************************************************************
    Private Sub Sub_FormloadInf()
        Dim strMsg2 As String = ""
        Try
            ' Each group box and CmdEnd gets a new bold Font of the same name and size.
            GrpCardInit.Font = New Font(GrpCardInit.Font.Name, GrpCardInit.Font.Size, FontStyle.Bold)

            GrpManagementCompany.Font = New Font(GrpManagementCompany.Font.Name, GrpManagementCompany.Font.Size, FontStyle.Bold)
            GrpManagementAdmin.Font = New Font(GrpManagementAdmin.Font.Name, GrpManagementAdmin.Font.Size, FontStyle.Bold)
            GrpManagementCar.Font = New Font(GrpManagementCar.Font.Name, GrpManagementCar.Font.Size, FontStyle.Bold)
            GrpManagementCrew.Font = New Font(GrpManagementCrew.Font.Name, GrpManagementCrew.Font.Size, FontStyle.Bold)

            GrpManagementData.Font = New Font(GrpManagementData.Font.Name, GrpManagementData.Font.Size, FontStyle.Bold)
            CmdEnd.Font = New Font(CmdEnd.Font.Name, CmdEnd.Font.Size, FontStyle.Bold)
            ' End stops the process at once when FncIniRead returns False, so FormClosing and its
            ' DTSA_Close do not run.
            If Not CLS99999.FncIniRead(strMsg2) Then End
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00100F.Sub_FormloadInf", Err.Description, "")
        End Try
    End Sub
    Private Sub subCardInit()
        Dim strMsg As String = ""

        Try
            '初期化ダイアログを表示させる
            lblCardInitDialog.Visible = True
            Me.Refresh()


            ' The call blocks with fixed arguments, so the label is shown and painted first and
            ' hidden as soon as it returns.
            lRet = DigiV99999.DTSA_CardInit(1, 1, 0, 1, 0)


            '初期化ダイアログの解除
            lblCardInitDialog.Visible = False

            '再描画を行う
            Me.Refresh()

            ' SAMECARD and OTHERCARD count as success.
            Select Case lRet
                '初期化正常終了以外の時にメッセージ
                Case OK, SAMECARD, OTHERCARD
                    '初期化正常終了メッセージ
                    Call CLS99999.FncReadErrMsg("13000", strMsg)
                    Exit Sub

                ' Case order matters. SAMECARD and OTHERCARD are already taken as success above.
                ' The card codes listed here go to FncDLLErr, and the next case sends any other
                ' code of 11000 or more there too.
                Case NOCARD, CARDOUT, DIFFCARD, DATAEXIST, PRMERR, _
                    NORW, NOUSBRW2, NOINIT, MEMGETERR
                    '戻り値（２桁）　エラー　カード関連
                    Call CLS99999.FncDLLErr(lRet)
                    Exit Sub
                Case Is >= 11000
                    '戻り値（３桁）　エラー　ファイル関連
                    Call CLS99999.FncDLLErr(lRet)
                    Exit Sub
                ' Every remaining code, for example INIREADERR 4100 or 9001, is shown with the
                ' NOINIT message text through FncReadErrMsg rather than through FncDLLErr.
                Case Else
                    Call CLS99999.FncReadErrMsg(CStr(NOINIT), strMsg)
            End Select

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01300F.cmdInit_Click", Err.Description, "")
            '読み込みダイアログの解除
            lblCardInitDialog.Visible = False

            '再描画を行う
            Me.Refresh()
        End Try
    End Sub
End Class

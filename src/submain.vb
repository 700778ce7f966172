Module submain

    '****************************************************************************************************
    '*  機能      :   起動処理
    '*  備考      :   /auto で自動読込画面、/min で最小化して起動、/print で自動印刷
    '****************************************************************************************************
    Public Sub Main(ByVal args() As String)
        Dim strMsg As String = ""
        Dim blnAuto As Boolean = False

        Application.EnableVisualStyles()
        '設定ファイルの読込
        If Not CLS99999.FncIniRead(strMsg) Then
            MessageBox.Show(strMsg, CLS99999.gcMsgtitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        '乗務員・車両マスタの読込
        If Not CLS99999.FncTextToMasterDataTable(CLS99999.grFileName.StrCrewMasterFile, strMsg) _
        Or Not CLS99999.FncTextToMasterDataTable(CLS99999.grFileName.StrCarMasterFile, strMsg) Then
            Call CLS99999.FncRebootErrMsg("submain.Main", strMsg, "")
        End If

        For Each strArg As String In args
            Select Case strArg.ToLower
                Case "/auto"
                    blnAuto = True
                Case "/min"
                    CLS99999.flgMinimize = True
                Case "/print"
                    CLS99999.flgAutoPrint = True
            End Select
        Next

        ' Both screens close on their End button (DialogResult Cancel) only when shown as a dialog.
        If blnAuto Then
            DigiV00109F.ShowDialog()
        Else
            Try
                DigiV00100F.ShowDialog()
            Catch ex As ObjectDisposedException
                ' With no company name entered at the first start, the menu disposes itself in Load.
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The program's common module: settings, wording and messages, checks, masters, trip data,
    ''' printing, and the state handed between screens.
    ''' </summary>
    Public Class CLS99999

#Region "定数・構造体・共有データ"
        Public Const gcMsgtitle As String = "利用者ソフト"
        '設定ファイル（実行ファイルと同じフォルダ）
        Public Shared ReadOnly gcIniName As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DigiUserSoft.ini")
        '文言ファイル：画面の文言 [画面名] コントロール名=文言、グループ.番号=文言、メッセージ [Message] 番号=ボタン,アイコン,文言
        Private Shared ReadOnly gcMsgName As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DigiUserSoftMsg.ini")

        ' Each structure is one section of the settings file; a field's name less its three-letter
        ' type prefix is its key (StrCompanyName is CompanyName in [General]).
        Public Structure GENERAL_TBL
            Dim StrCompanyName As String
            Dim StrBranchName As String
            Dim StrAdminName1 As String
            Dim StrAdminName2 As String
            Dim StrAdminName3 As String
            Dim StrAdminName4 As String
            Dim StrAdminName5 As String
            Dim StrAdminName6 As String
            Dim StrAdminName7 As String
            Dim StrAdminName8 As String
            Dim StrAdminName9 As String
            Dim StrAdminName10 As String
            Dim StrAdminName11 As String
            Dim StrAdminName12 As String
            Dim StrAdminPass1 As String
            Dim StrAdminPass2 As String
            Dim StrAdminPass3 As String
            Dim StrAdminPass4 As String
            Dim StrAdminPass5 As String
            Dim StrAdminPass6 As String
            Dim StrAdminPass7 As String
            Dim StrAdminPass8 As String
            Dim StrAdminPass9 As String
            Dim StrAdminPass10 As String
            Dim StrAdminPass11 As String
            Dim StrAdminPass12 As String
        End Structure

        Public Structure SETTING_TBL
            Dim IntExecMode As Integer      '実行モード
            Dim IntSavePeriod As Integer    'データ保存期間（日）
        End Structure

        ' Relative paths are taken from the program's folder.
        Public Structure PATHNAME_TBL
            Dim StrDataFolder As String     'データフォルダ
            Dim StrDigiFile As String       '自動読込する *.d01 のフォルダ
        End Structure

        ' Relative paths are taken from the data folder.
        Public Structure FILENAME_TBL
            Dim StrCrewMasterFile As String
            Dim StrCarMasterFile As String
        End Structure

        Public Structure SEARCH_FILE_TBL
            Dim strFilePath As String
        End Structure

        Public Shared grGeneral As GENERAL_TBL
        Public Shared grSetting As SETTING_TBL
        Public Shared grPathName As PATHNAME_TBL
        Public Shared grFileName As FILENAME_TBL
        ' The trip files of the rows FncBinFileToDataTable last put into gdtBasic, in the same order.
        Public Shared grSEARCH_FILE(0) As SEARCH_FILE_TBL
        Public Shared grOPTDATA_BASICINFO_TBL As DTSA.OPTDATA_BASICINFO_TBL

        '乗務員マスタ・車両マスタ・運行基本情報
        Public Shared gdtCrew As New CLS99999Table(Of CrewRow)("JyoumuinCd", GetType(Double), "JyoumuinNm", GetType(String), "JyoumuinNmH", GetType(String), _
                                                              "KanrisyaCd", GetType(String), "Syozoku", GetType(String), "Kanrisya", GetType(String))
        Public Shared gdtCar As New CLS99999Table(Of CarRow)("SyaryoNo", GetType(Double), "SyaryoNm", GetType(String))
        Public Shared gdtBasic As New CLS99999Table(Of BasicRow)("DriverCode", GetType(Double), "DriverName", GetType(String), "CarCode", GetType(Double), _
                                                                "CarName", GetType(String), "RecStart", GetType(Date), "RecEnd", GetType(Date), _
                                                                "ReadDate", GetType(Date), "RecStartDistance", GetType(Double), "RecEndDistance", GetType(Double), _
                                                                "GeneralMaxSpeed", GetType(Decimal), "SearchEdaNo", GetType(Integer))

        'カード・データ読込で保存された運行記録ファイル
        Public Shared dtsFileList(0) As String
        Public Shared plSaveFileNum As Integer

        '画面間の受け渡し
        Public Shared gIntKanriNo As Integer            'サインインした管理者の番号（1-12）
        Public Shared gStrJyomuinCd As String = ""
        Public Shared gStrSyaryoCd As String = ""
        Public Shared gStrEdaNo As String = ""
        Public Shared gdtKaisiYMD As Date
        Public Shared gstrSelectedRowList1 As String = ""
        Public Shared gstrSelectedRowList2 As String = ""
        Public Shared flgMinimize As Boolean
        Public Shared flgAutoPrint As Boolean
#End Region

#Region "設定ファイル"
        '****************************************************************************************************
        '*  機能      :   ini ファイルを読み込み、「セクション.キー」から値への表にする
        '****************************************************************************************************
        Private Shared Function FncReadIni(ByVal strFile As String) As Dictionary(Of String, String)
            Dim dicIni As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim strSection As String = ""
            For Each strLine As String In IO.File.ReadAllLines(strFile, Text.Encoding.UTF8)
                strLine = strLine.Trim
                If strLine.StartsWith("[") And strLine.EndsWith("]") Then
                    strSection = strLine.Substring(1, strLine.Length - 2)
                ElseIf strLine.Contains("=") And Not strLine.StartsWith(";") Then
                    dicIni(strSection & "." & strLine.Substring(0, strLine.IndexOf("=")).Trim) = strLine.Substring(strLine.IndexOf("=") + 1).Trim
                End If
            Next
            Return dicIni
        End Function

        ''' <summary>
        ''' Reads the settings file into grGeneral, grSetting, grPathName and grFileName. False, with
        ''' the reason in strMsg, when it cannot.
        ''' </summary>
        Public Shared Function FncIniRead(ByRef strMsg As String) As Boolean
            Try
                Dim dicIni As Dictionary(Of String, String) = FncReadIni(gcIniName)
                For Each strSection As String In New String() {"General", "Setting", "PathName", "FileName"}
                    Dim fldTbl As Reflection.FieldInfo = GetType(CLS99999).GetField("gr" & strSection)
                    Dim objTbl As ValueType = CType(fldTbl.GetValue(Nothing), ValueType)
                    For Each fldItem As Reflection.FieldInfo In fldTbl.FieldType.GetFields()
                        Dim strValue As String = ""
                        If Not dicIni.TryGetValue(strSection & "." & fldItem.Name.Substring(3), strValue) Then strValue = ""
                        fldItem.SetValue(objTbl, Convert.ChangeType(If(fldItem.FieldType Is GetType(Integer), CObj(Val(strValue)), strValue), fldItem.FieldType))
                    Next
                    fldTbl.SetValue(Nothing, objTbl)
                Next
                grPathName.StrDataFolder = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, grPathName.StrDataFolder)
                grPathName.StrDigiFile = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, grPathName.StrDigiFile)
                grFileName.StrCrewMasterFile = IO.Path.Combine(grPathName.StrDataFolder, grFileName.StrCrewMasterFile)
                grFileName.StrCarMasterFile = IO.Path.Combine(grPathName.StrDataFolder, grFileName.StrCarMasterFile)
                Return True
            Catch ex As Exception
                strMsg = ex.Message
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Writes one section ("General", "Setting") of the settings file from its structure, keeping
        ''' the rest of the file. True when written.
        ''' </summary>
        Public Shared Function FncIniUpdate(ByVal strSection As String, ByRef strMsg As String) As Boolean
            Dim lstOut As New List(Of String)
            Dim lstSection As New List(Of String)
            Dim blnSkip As Boolean = False
            Try
                Dim fldTbl As Reflection.FieldInfo = GetType(CLS99999).GetField("gr" & strSection)
                For Each fldItem As Reflection.FieldInfo In fldTbl.FieldType.GetFields()
                    lstSection.Add(fldItem.Name.Substring(3) & "=" & CStr(fldItem.GetValue(fldTbl.GetValue(Nothing))))
                Next
                For Each strLine As String In IO.File.ReadAllLines(gcIniName, Text.Encoding.UTF8)
                    If strLine.Trim.StartsWith("[") Then blnSkip = False
                    If Not blnSkip Then lstOut.Add(strLine)
                    If String.Equals(strLine.Trim, "[" & strSection & "]", StringComparison.OrdinalIgnoreCase) Then
                        '旧い値を除いて書き直す
                        lstOut.AddRange(lstSection)
                        lstSection.Clear()
                        blnSkip = True
                    End If
                Next
                If lstSection.Count > 0 Then
                    lstOut.Add("[" & strSection & "]")
                    lstOut.AddRange(lstSection)
                End If
                IO.File.WriteAllLines(gcIniName, lstOut.ToArray, New Text.UTF8Encoding(False))
                Return True
            Catch ex As Exception
                strMsg = ex.Message
                Call FncRebootErrMsg("CLS99999.FncIniUpdate", ex.Message, "")
                Return False
            End Try
        End Function
#End Region

#Region "文言・メッセージ"
        Private Shared dicMsgFile As Dictionary(Of String, String)

        '文言ファイル（起動中は変わらないので一度だけ読む）
        Private Shared Function FncMsgIni() As Dictionary(Of String, String)
            If dicMsgFile Is Nothing Then dicMsgFile = FncReadIni(gcMsgName)
            Return dicMsgFile
        End Function

        ''' <summary>
        ''' Sets the texts of the form's controls that the wording file names in the form's section.
        ''' </summary>
        Public Shared Function FncFormCtlMuteSet(ByVal frm As Form, ByRef strMsg As String) As Boolean
            Try
                For Each kvp As KeyValuePair(Of String, String) In FncMsgIni()
                    If kvp.Key.StartsWith(frm.Name & ".", StringComparison.OrdinalIgnoreCase) Then
                        For Each ctl As Control In frm.Controls.Find(kvp.Key.Substring(frm.Name.Length + 1), True)
                            ctl.Text = kvp.Value
                        Next
                    End If
                Next
                Return True
            Catch ex As Exception
                strMsg = ex.Message
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Hands back the strings group.1, group.2, ... of the form's section, up to intCount of them.
        ''' </summary>
        Public Shared Sub SubOtherMuteSet(ByVal strFormName As String, ByVal intGroup As Integer, ByVal intCount As Integer, ByRef strData() As String, ByRef strMsg As String)
            Dim lstData As New List(Of String)
            Dim strValue As String = ""
            Try
                Dim dicMsg As Dictionary(Of String, String) = FncMsgIni()
                Do While lstData.Count < intCount AndAlso dicMsg.TryGetValue(strFormName & "." & intGroup & "." & (lstData.Count + 1), strValue)
                    lstData.Add(strValue.Replace("\n", vbCrLf))
                Loop
            Catch ex As Exception
                strMsg = ex.Message
            End Try
            strData = lstData.ToArray
        End Sub

        ''' <summary>
        ''' Shows message strId of the wording file with its buttons and icon and returns the answer
        ''' (1 OK, 2 Cancel, 6 Yes, 7 No); 0 when the message cannot be read.
        ''' </summary>
        Public Shared Function FncReadErrMsg(ByVal strId As String, ByRef strMsg As String) As Integer
            Return FncShowMsg(strId, "", strMsg)
        End Function

        Private Shared Function FncShowMsg(ByVal strId As String, ByVal strDetail As String, ByRef strMsg As String) As Integer
            Try
                'ボタン,アイコン,文言（\n は改行）
                Dim strItem() As String = FncMsgIni()("Message." & strId).Split(New Char() {","c}, 3)
                Return MessageBox.Show(strItem(2).Replace("\n", vbCrLf) & strDetail, gcMsgtitle, _
                                       CType([Enum].Parse(GetType(MessageBoxButtons), strItem(0)), MessageBoxButtons), _
                                       CType([Enum].Parse(GetType(MessageBoxIcon), strItem(1)), MessageBoxIcon))
            Catch ex As Exception
                strMsg = ex.Message
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' Shows the message of a card driver's return code (codes of 11000 and up share message
        ''' 11000, file errors) with the code. True when the caller should stop, that is for every
        ''' code but 0.
        ''' </summary>
        Public Shared Function FncDLLErr(ByVal lngCode As Long) As Boolean
            Dim strMsg As String = ""
            If lngCode = 0 Then Return False
            FncShowMsg(If(lngCode >= 11000, "11000", CStr(lngCode)), " (" & lngCode & ")", strMsg)
            Return True
        End Function

        ''' <summary>
        ''' Shows an unexpected error with where it happened.
        ''' </summary>
        Public Shared Function FncRebootErrMsg(ByVal strWhere As String, ByVal strDescription As String, ByVal LP_Sql As String) As Integer
            Dim strMsg As String = ""
            Dim strDetail As String = vbCrLf & strWhere & vbCrLf & strDescription & If(LP_Sql = "", "", vbCrLf & LP_Sql)
            Dim intRet As Integer = FncShowMsg("99999", strDetail, strMsg)
            '文言ファイルが読めない時もエラーは必ず表示する
            If intRet = 0 Then intRet = MessageBox.Show(strDetail.Trim, gcMsgtitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return intRet
        End Function
#End Region

#Region "入力チェック"
        ''' <summary>
        ''' Trims strText and checks it: 0 good; -1 empty though required; -2 longer than intMax
        ''' characters; -3 not digits only where intMode is 1 (numbers only); -4 holds a control
        ''' character, which no setting or master file can keep.
        ''' </summary>
        Public Shared Function FncTextChk(ByRef strText As String, ByVal blnNull As Boolean, ByVal intMax As Integer, ByVal intMode As Integer, ByRef strMsg As String) As Integer
            strText = strText.Trim
            If strText = "" Then Return If(blnNull, 0, -1)
            If Array.Exists(strText.ToCharArray, AddressOf Char.IsControl) Then Return -4
            If intMode = 1 And strText Like "*[!0-9]*" Then Return -3
            If strText.Length > intMax Then Return -2
            Return 0
        End Function

        '管理者パスワードとして保存するハッシュ
        Public Shared Function FncGetMd5Hash(ByVal strText As String) As String
            Using md5 As Security.Cryptography.MD5 = Security.Cryptography.MD5.Create()
                Return BitConverter.ToString(md5.ComputeHash(Text.Encoding.UTF8.GetBytes(strText))).Replace("-", "").ToLower
            End Using
        End Function
#End Region

#Region "マスタ"
        Private Shared Function FncMasterTable(ByVal strFile As String) As DataTable
            If strFile = grFileName.StrCrewMasterFile Then Return gdtCrew
            If strFile = grFileName.StrCarMasterFile Then Return gdtCar
            Throw New ArgumentException(strFile)
        End Function

        ''' <summary>
        ''' Loads the master that belongs to the file (one row a line, tab-separated columns); a
        ''' missing file is an empty master.
        ''' </summary>
        Public Shared Function FncTextToMasterDataTable(ByVal strFile As String, ByRef strMsg As String) As Boolean
            Try
                Dim dtMaster As DataTable = FncMasterTable(strFile)
                dtMaster.Clear()
                If IO.File.Exists(strFile) Then
                    For Each strLine As String In IO.File.ReadAllLines(strFile, Text.Encoding.UTF8)
                        If strLine <> "" Then dtMaster.Rows.Add(strLine.Split(ControlChars.Tab))
                    Next
                End If
                Return True
            Catch ex As Exception
                strMsg = ex.Message
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Writes the master that belongs to the file. True when written.
        ''' </summary>
        Public Shared Function FncMasterDataTableToText(ByVal strFile As String, ByRef strMsg As String) As Boolean
            Dim lstLines As New List(Of String)
            Try
                For Each drRow As DataRow In FncMasterTable(strFile).Rows
                    lstLines.Add(String.Join(ControlChars.Tab, Array.ConvertAll(drRow.ItemArray, Function(o) CStr(o))))
                Next
                IO.File.WriteAllLines(strFile, lstLines.ToArray, New Text.UTF8Encoding(False))
                Return True
            Catch ex As Exception
                strMsg = ex.Message
                Call FncRebootErrMsg("CLS99999.FncMasterDataTableToText", ex.Message, "")
                Return False
            End Try
        End Function
#End Region

#Region "運行データ"
        ''' <summary>
        ''' Fills gdtBasic from the trip files saved under the data folder's Data\Public\RecData.
        ''' Mode 1 keeps the trips of the driver and car, where given, that start on the days from
        ''' dtFrom to dtTo; mode 0 the one trip of that driver, car, start time dtFrom and branch
        ''' number, and is False when there is none.
        ''' </summary>
        Public Shared Function FncBinFileToDataTable(ByVal strDriverCD As String, ByVal strCarCD As String, ByVal dtFrom As Date, ByVal dtTo As Date, _
                                                     ByVal strEdaNo As String, ByRef strMsg As String, ByVal intMode As Integer) As Boolean
            Dim dtBase As New Date(1970, 1, 1)
            Dim lstFile As New List(Of SEARCH_FILE_TBL)
            Try
                gdtBasic.Clear()
                Dim strFiles() As String = IO.Directory.GetFiles(Trim(grPathName.StrDataFolder) & "\Data\Public\RecData", "*", IO.SearchOption.AllDirectories)
                Array.Sort(strFiles)
                For Each strFile As String In strFiles
                    '運行記録ファイルでないものは読まない
                    If DigiV99999.DTSA_OptionDataRead(strFile) <> 0 OrElse DigiV99999.DTSA_GetOpt_BasicInfo(grOPTDATA_BASICINFO_TBL) <> 0 Then Continue For
                    With grOPTDATA_BASICINFO_TBL
                        Dim dtStart As Date = dtBase.AddSeconds(.lRecStartTime)
                        '枝番はファイル名の拡張子（4文字）の前の3桁
                        Dim intEdaNo As Integer = CInt(Val(strFile.Substring(strFile.Length - 7, 3)))
                        If (Trim(strDriverCD) = "" OrElse Val(strDriverCD) = .lDriverCode) _
                        And (Trim(strCarCD) = "" OrElse Val(strCarCD) = .lCarCode) _
                        And If(intMode = 0, dtStart = dtFrom And intEdaNo = Val(strEdaNo), dtStart.Date >= dtFrom.Date And dtStart.Date <= dtTo.Date) Then
                            ' The distances are kept in 0.01 km and the top speed in km/h with one
                            ' decimal, as the card-read list shows them.
                            gdtBasic.Rows.Add(.lDriverCode, .szDriverName, .lCarCode, .szCarName, dtStart, dtBase.AddSeconds(.lRecEndTime), _
                                              dtBase.AddSeconds(.lReadTime), .lRecStartDistance * 10, .lRecEndDistance * 10, _
                                              New Decimal(.lMaxSpd_Low, 0, 0, False, 1), intEdaNo)
                            lstFile.Add(New SEARCH_FILE_TBL With {.strFilePath = strFile})
                        End If
                    End With
                Next
                If lstFile.Count > 0 Then grSEARCH_FILE = lstFile.ToArray
                If intMode = 0 And gdtBasic.Count = 0 Then
                    strMsg = strDriverCD & " " & strCarCD & " " & dtFrom & " " & strEdaNo
                    Return False
                End If
                Return True
            Catch ex As Exception
                strMsg = ex.Message
                Return False
            End Try
        End Function

        ''' <summary>
        ''' The distance text: dblKyori in 0.01 km as km with one decimal. The callers pass mode 0,
        ''' the only form in use.
        ''' </summary>
        Public Shared Function FncChangeKyori(ByVal dblKyori As Double, ByVal intMode As Integer) As String
            Return Format(dblKyori / 100, "0.0")
        End Function
#End Region

#Region "印刷"
        ''' <summary>
        ''' Loads each trip and prints its daily report (DigiV00200F's content) on the default
        ''' printer. 0, or -1 after a message. blnSingle (one trip selected alone), the output mode
        ''' and the report's span in hours are taken as the callers give them; the print is the same.
        ''' </summary>
        Public Shared Function fncStartNippo(ByVal stcItems() As DigiV99999.StcNippo, ByVal blnSingle As Boolean, ByVal intMode As DigiV99999.PipeMode, ByVal intHours As Integer) As Integer
            Dim strMsg As String = ""
            Try
                For Each stcItem As DigiV99999.StcNippo In stcItems
                    If Not FncBinFileToDataTable(stcItem.StrDriverCD, stcItem.StrCarCD, stcItem.DatTimeS, stcItem.DatTimeS, stcItem.StrEdaNo, strMsg, 0) Then
                        FncReadErrMsg("00013", strMsg)
                        Return -1
                    End If
                    Dim strNippo As String = String.Join(vbCrLf, DigiV00200F.FncNippoLines())
                    Using pdNippo As New Drawing.Printing.PrintDocument, fntNippo As New Font(FontFamily.GenericSansSerif, 12)
                        AddHandler pdNippo.PrintPage, Sub(sender As Object, e As Drawing.Printing.PrintPageEventArgs) e.Graphics.DrawString(strNippo, fntNippo, Brushes.Black, e.MarginBounds)
                        pdNippo.Print()
                    End Using
                Next
                Return 0
            Catch ex As Exception
                Call FncRebootErrMsg("CLS99999.fncStartNippo", ex.Message, "")
                Return -1
            End Try
        End Function
#End Region

    End Class
End Module

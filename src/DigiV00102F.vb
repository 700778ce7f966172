''' <summary>
''' Trip search. It keeps the conditions of the last search, which DigiV00105F uses to search
''' again after a daily report, and lists the trips found in DigiV00105F.
''' </summary>
Public Class DigiV00102F

    '運行リストの1行（DigiV00105F, DigiV00108F, DigiV00109F の一覧）
    Public Structure RUNLIST_TBL
        ''' <summary>
        ''' Every field is text, filled in CmdSearch_Click already formatted for display.
        ''' </summary>
        Dim sDriverNM As String     '乗務員名
        Dim sDriverCD As String     '乗務員コード
        Dim sCarNM As String        '車両名
        Dim sCarCD As String        '車両コード
        Dim sTimeS As String        '開始日時
        Dim sTimeE As String        '終了日時
        Dim sTimeRead As String     '読込日時
        Dim sDistance As String     '走行距離
        Dim sTopSpeed As String     '最高速度
        Dim sEdaNo As String        '枝番
    End Structure

    '前回の検索条件（空のコードは全件）
    Public sDriverCDold As String = ""
    ''' <summary>
    ''' Like sDriverCDold, it holds the code part of the combo text, or an empty string for any car.
    ''' </summary>
    Public sCarCDold As String = ""
    ''' <summary>
    ''' Only the date part is kept, and FncBinFileToDataTable compares trip start days from this to
    ''' datTimeEold inclusively.
    ''' </summary>
    Public datTimeSold As Date
    Public datTimeEold As Date

    Private Sub DigiV00102F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strMsg As String = ""
        Dim i As Integer
        Try
            Call CLS99999.FncFormCtlMuteSet(Me, strMsg)
            '先頭の空行は「指定なし」
            CmbDriver.Items.Add("")
            For i = 0 To CLS99999.gdtCrew.Count - 1
                ' Items read "code name"; the whole-number Double code prints without decimals,
                ' e.g. 12 gives "12 name", which CmdSearch_Click splits at the first space.
                CmbDriver.Items.Add(CLS99999.gdtCrew(i).JyoumuinCd & " " & CLS99999.gdtCrew(i).JyoumuinNm)
            Next
            CmbCar.Items.Add("")
            For i = 0 To CLS99999.gdtCar.Count - 1
                CmbCar.Items.Add(CLS99999.gdtCar(i).SyaryoNo & " " & CLS99999.gdtCar(i).SyaryoNm)
            Next
            CmbDriver.SelectedIndex = 0
            CmbCar.SelectedIndex = 0
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00102F.DigiV00102F_Load", Err.Description, "")
        End Try
    End Sub

    Private Sub CmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSearch.Click
        Dim strMsg As String = ""
        Dim msgAry() As String = Nothing
        Dim tbList() As RUNLIST_TBL
        Dim i As Integer
        Try
            ' Splitting at spaces keeps the code before the first one; the blank first item gives
            ' an empty string, which the search takes as any driver.
            sDriverCDold = Split(CmbDriver.Text, " ")(0)
            sCarCDold = Split(CmbCar.Text, " ")(0)
            datTimeSold = DtpStart.Value.Date
            datTimeEold = DtpEnd.Value.Date

            ' Mode 1 searches by day range, so the branch number is passed empty.
            If CLS99999.FncBinFileToDataTable(sDriverCDold, sCarCDold, datTimeSold, datTimeEold, "", strMsg, 1) = False Then
                CLS99999.FncReadErrMsg("00013", strMsg)
                Exit Sub
            End If
            ' No matching trip shows message 00005 instead of an empty list.
            If CLS99999.gdtBasic.Count = 0 Then
                CLS99999.FncReadErrMsg("00005", strMsg)
                Exit Sub
            End If

            ' The rows are made as DigiV00105F.FncReadData makes them when it searches again.
            Call CLS99999.SubOtherMuteSet("DigiV00105F", 1, 2, msgAry, strMsg)
            ReDim tbList(CLS99999.gdtBasic.Count - 1)
            For i = 0 To CLS99999.gdtBasic.Count - 1
                With CLS99999.gdtBasic(i)
                    ' A code found in the crew master shows the name stored in the trip; otherwise
                    ' the zero-padded code is wrapped in the two wording strings, e.g. code 42
                    ' gives msgAry(0) & "00000042" & msgAry(1).
                    If CLS99999.gdtCrew.Select("JyoumuinCd = " & .DriverCode.ToString).Length <> 0 Then
                        tbList(i).sDriverNM = .DriverName
                    Else
                        tbList(i).sDriverNM = msgAry(0) & .DriverCode.ToString("00000000") & msgAry(1)
                    End If
                    tbList(i).sDriverCD = .DriverCode.ToString
                    If CLS99999.gdtCar.Select("SyaryoNo = " & .CarCode.ToString).Length <> 0 Then
                        tbList(i).sCarNM = .CarName
                    Else
                        tbList(i).sCarNM = msgAry(0) & .CarCode.ToString.PadLeft(8, "0"c) & msgAry(1)
                    End If
                    tbList(i).sCarCD = .CarCode.ToString
                    tbList(i).sTimeS = .RecStart.ToString("yyyy/MM/dd HH:mm:ss")
                    tbList(i).sTimeE = .RecEnd.ToString("yyyy/MM/dd HH:mm:ss")
                    tbList(i).sTimeRead = .ReadDate.ToString("yyyy/MM/dd HH:mm:ss")
                    ' Distances are in 0.01 km, so 150000 - 100000 gives "500.0".
                    tbList(i).sDistance = CLS99999.FncChangeKyori(.RecEndDistance - .RecStartDistance, 0)
                    tbList(i).sTopSpeed = .GeneralMaxSpeed.ToString
                    ' Padded to three digits: branch 7 shows as "007".
                    tbList(i).sEdaNo = .SearchEdaNo.ToString.PadLeft(3, "0"c)
                End With
            Next

            Using DigiV00105F As New DigiV00105F
                ' The list is handed over first, then this form through Instance, so DigiV00105F
                ' can reach the kept conditions when it searches again; Using disposes the dialog
                ' once it closes.
                DigiV00105F.setParam(tbList)
                DigiV00105F.Instance(Me)
                DigiV00105F.ShowDialog()
            End Using
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00102F.CmdSearch_Click", Err.Description, "")
        End Try
    End Sub
End Class

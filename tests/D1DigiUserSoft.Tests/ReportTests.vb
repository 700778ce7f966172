' Trip search, the daily report from each list, and printing.

Public Class ReportTests
    Inherits TestEnv

    ''' <summary>
    ''' Three days back. The trips lie on this day, the next, and five days before, so all of them
    ''' stay within the 30-day SavePeriod.
    ''' </summary>
    Private ReadOnly dtDay As Date = Today.AddDays(-3)

    Public Sub New()
        WriteIni("CompanyName=テスト運輸", "AdminName1=佐藤")
        ' Only driver 101 is registered, so 102 shows as unregistered. No car is registered, so
        ' every car does too.
        File.WriteAllLines(CLS99999.grFileName.StrCrewMasterFile, {"101" & vbTab & "山田太郎" & vbTab & "やまだ" & vbTab & "0" & vbTab & "" & vbTab & "1"})
        ' Needed because WriteIni's own reload ran before this crew file existed.
        Restart()
        ' Three trips of driver 101 on three days and one of driver 102, read from a card.
        InsertCard(101, Trip("山田太郎", 101, "1号車", 201, dtDay.AddHours(8), dtDay.AddHours(17.5), 123450, 125800, 853),
                        Trip("山田太郎", 101, "1号車", 201, dtDay.AddDays(1).AddHours(8), dtDay.AddDays(1).AddHours(9), 125800, 126000, 700),
                        Trip("山田太郎", 101, "2号車", 202, dtDay.AddDays(-5).AddHours(8), dtDay.AddDays(-5).AddHours(9), 1000, 1100, 450),
                        Trip("鈴木花子", 102, "2号車", 202, dtDay.AddHours(7), dtDay.AddHours(16), 50000, 51234, 600))
        ' Reading the card opens its list, and closing it is enough: the read keeps the trips
        ' under RecData for the searches.
        OnDialog("DigiV00108F", Sub(dlg) dlg.Close())
        ' Signs in as the first administrator, whose password is empty.
        Using frm As DigiV00100F = ShownMenu()
            Click(frm, "CmdCardRead")
        End Using
    End Sub

    ''' <summary>Searches from the main menu's report button and hands the list that opens to the action.</summary>
    Private Sub Search(ByVal strDriver As String, ByVal dtFrom As Date, ByVal dtTo As Date, ByVal actList As Action(Of DigiV00105F))
        OnDialog("DigiV00102F", Sub(dlg)
                                    Dim cmb As ComboBox = Ctl(Of ComboBox)(dlg, "CmbDriver")
                                    ' A blank driver picks entry 0, which keeps every driver.
                                    ' Otherwise the first entry beginning with strDriver is
                                    ' picked, such as 101.
                                    cmb.SelectedIndex = If(strDriver = "", 0, cmb.FindString(strDriver))
                                    Ctl(Of DateTimePicker)(dlg, "DtpStart").Value = dtFrom
                                    Ctl(Of DateTimePicker)(dlg, "DtpEnd").Value = dtTo
                                    Click(dlg, "CmdSearch")
                                    ' The search dialog closes after its search, and the list that
                                    ' opens is handled by the DigiV00105F handler.
                                    dlg.Close()
                                End Sub)
        ' With no action, no handler is queued. A list that opened anyway would be closed by the
        ' timer after 50 ticks of 100 ms, about five seconds, and noted as unexpected, failing the
        ' message checks.
        If actList IsNot Nothing Then OnDialog("DigiV00105F", Sub(dlg)
                                                                  actList(CType(dlg, DigiV00105F))
                                                                  dlg.Close()
                                                              End Sub)
        Using frm As DigiV00100F = ShownMenu()
            ' The report button opens the search dialog, whose handler was queued above.
            Click(frm, "CmdReport")
        End Using
    End Sub

    <Fact>
    Public Sub SearchByDriverAndDatesListsExactlyTheMatchingTrips()
        Dim lstRows As List(Of String) = Nothing
        ' From dtDay to the next day, 101's two trips match, while the trip five days earlier and
        ' driver 102's trip do not.
        Search("101", dtDay, dtDay.AddDays(1), Sub(lst) lstRows = GridRows(lst.FlxRunList))
        Assert.Equal(2, lstRows.Count)
        ' Columns are name, driver code, car (unregistered, its code padded to eight digits), car
        ' code and start time. Rows run in start order.
        Assert.StartsWith("山田太郎|101|未登録（00000201）|201|" & dtDay.AddHours(8).ToString("yyyy/MM/dd HH:mm:ss"), lstRows(0))
        ' Odometers 123450 to 125800 in 0.1 km give 2350, shown as 235.0, and a top speed of 853
        ' gives 85.3.
        Assert.EndsWith("|235.0|85.3|001", lstRows(0))
        Assert.StartsWith("山田太郎|101|未登録（00000201）|201|" & dtDay.AddDays(1).AddHours(8).ToString("yyyy/MM/dd HH:mm:ss"), lstRows(1))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SearchWithoutDriverKeepsEveryDriverOfTheDays()
        Dim lstRows As List(Of String) = Nothing
        Search("", dtDay, dtDay, Sub(lst) lstRows = GridRows(lst.FlxRunList))
        ' Only the first two columns are compared. Ordinal order puts 山 before 未 by code point, so
        ' the result does not depend on culture.
        Assert.Equal({"山田太郎|101", "未登録（00000102）|102"}, lstRows.Select(Function(r) String.Join("|", r.Split("|"c).Take(2))).OrderBy(Function(r) r, StringComparer.Ordinal))
    End Sub

    <Fact>
    Public Sub SearchThatMatchesNothingSaysSo()
        ' A range starting ten days ahead holds no trips.
        Search("101", dtDay.AddDays(10), dtDay.AddDays(12), Nothing)
        Assert.Equal({MsgText("00005")}, Messages)
    End Sub

    ''' <summary>
    ''' Row 1 is the first data row after the header. Pump lets the timer run the report handler
    ''' queued first.
    ''' </summary>
    Private Function ViewReport(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal intRow As Integer, ByVal btnView As Button) As String
        Dim strReport As String = ""
        OnDialog("DigiV00200F", Sub(dlg)
                                    strReport = Ctl(Of Label)(dlg, "LblNippo").Text
                                    dlg.Close()
                                End Sub)
        grid.Row = intRow
        btnView.PerformClick()
        Pump()
        Return strReport
    End Function

    Private Function ExpectedReport() As String
        ' Driver and car codes in the report are padded to eight digits.
        Return String.Join(vbCrLf, "運転日報", "", "運転者：山田太郎 (00000101)", "車両：1号車 (00000201)",
                           "出庫日時：" & dtDay.AddHours(8).ToString("yyyy/MM/dd HH:mm:ss"), "帰庫日時：" & dtDay.AddHours(17.5).ToString("yyyy/MM/dd HH:mm:ss"))
    End Function

    <Fact>
    Public Sub ViewOpensTheDailyReportOfTheSelectedTripInEachList()
        Dim strReports As New List(Of String)
        ' The first report comes from the search list.
        Search("101", dtDay, dtDay, Sub(lst) strReports.Add(ViewReport(lst.FlxRunList, 1, lst.CmdView)))
        ' The second comes from the list that opens on card reading, since the constructor's card
        ' file is still in the reader.
        OnDialog("DigiV00108F", Sub(dlg)
                                    strReports.Add(ViewReport(CType(dlg, DigiV00108F).FlxRunList, 1, CType(dlg, DigiV00108F).CmdView))
                                    dlg.Close()
                                End Sub)
        Using frm As DigiV00100F = ShownMenu()
            Click(frm, "CmdCardRead")
        End Using
        ' The same trips again, from a recorder data file, once the saved ones are gone.
        Directory.Delete(Path.Combine(Root, "Data", "Public", "RecData"), True)
        ' The same card lines are placed as a recorder file in the DigiFile folder named in the
        ' settings.
        File.Copy(Path.Combine(Root, "Reader", "card.txt"), Path.Combine(Root, "DigiFile", "rec.d01"))
        Using frm As DigiV00109F = Shown(New DigiV00109F)
            ' This form is not a dialog, so wait until a data row exists beyond the header.
            WaitFor(Function() frm.FlxRunList.Rows.Count > 1)
            strReports.Add(ViewReport(frm.FlxRunList, 1, frm.CmdView))
        End Using
        ' All three lists give the same first trip of dtDay.
        Assert.Equal(3, strReports.Count)
        For Each strReport As String In strReports
            Assert.StartsWith(ExpectedReport(), strReport)
            Assert.Contains("走行距離：235.0 km" & vbCrLf & "最高速度：85.3 km/h" & vbCrLf & "枝番：001", strReport)
        Next
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub PrintingSelectedTripsLeavesOnePdfEachWithTheirValues()
        Dim strPdfDir As String = PdfFolder()
        Dim lstBefore As New HashSet(Of String)(Directory.GetFiles(strPdfDir))
        Search("101", dtDay, dtDay.AddDays(1), Sub(lst)
                                                   ' Rows 1 and 2 are the trips of dtDay and the next
                                                   ' day.
                                                   lst.FlxRunList.Rows(1).Selected = True
                                                   lst.FlxRunList.Rows(2).Selected = True
                                                   Click(lst, "CmdSelect")
                                               End Sub)
        Dim lstNew As New List(Of String)
        ' PDFs appear after the click returns, so poll for two new files. The extra second of
        ' pumping lets any surplus file show up in the count.
        WaitFor(Function()
                    lstNew = Directory.GetFiles(strPdfDir).Where(Function(f) Not lstBefore.Contains(f)).ToList
                    Return lstNew.Count >= 2
                End Function)
        Pump(1000)
        Assert.Equal(2, lstNew.Count)
        ' Orders the texts by where the next day's date appears. The first trip's text lacks it,
        ' gives -1 and sorts first.
        Dim strTexts As String() = lstNew.Select(Function(f) Pdftotext(f)).OrderBy(Function(t) t.IndexOf(dtDay.AddDays(1).ToString("yyyy/MM/dd"))).ToArray
        Assert.Contains("運転者：山田太郎 (00000101)", strTexts(0))
        Assert.Contains("出庫日時：" & dtDay.AddHours(8).ToString("yyyy/MM/dd HH:mm:ss"), strTexts(0))
        Assert.Contains("走行距離：235.0 km", strTexts(0))
        Assert.Contains("最高速度：85.3 km/h", strTexts(0))
        ' Second trip: 126000 − 125800 = 200 tenths, so 20.0 km, and a speed of 700 gives 70.0.
        Assert.Contains("走行距離：20.0 km", strTexts(1))
        Assert.Contains("最高速度：70.0 km/h", strTexts(1))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AutomaticReadingStartedWithPrintPrintsEachTripItReads()
        Dim lstBefore As New HashSet(Of String)(Directory.GetFiles(PdfFolder))
        Directory.Delete(Path.Combine(Root, "Data", "Public", "RecData"), True)
        ' A single trip line, with no driver line, in the folder that automatic reading scans.
        File.WriteAllLines(Path.Combine(Root, "DigiFile", "rec.d01"), {"trip," & Trip("山田太郎", 101, "1号車", 201, dtDay.AddHours(8), dtDay.AddHours(17.5), 123450, 125800, 853)})
        ' This flag is shared, so it is turned off again after the form to keep later tests from
        ' printing. The assembly attribute runs tests one at a time.
        CLS99999.flgAutoPrint = True
        Using frm As DigiV00109F = Shown(New DigiV00109F)
            ' Done once any new PDF appears, or after thirty seconds at most.
            WaitFor(Function() Directory.GetFiles(PdfFolder).Length > lstBefore.Count)
        End Using
        CLS99999.flgAutoPrint = False
        Pump(1000)
        ' Single fails unless exactly one new PDF was printed.
        Dim strNew As String = Directory.GetFiles(PdfFolder).Single(Function(f) Not lstBefore.Contains(f))
        Assert.Contains("走行距離：235.0 km", Pdftotext(strNew))
        Assert.Empty(Messages)
    End Sub

    Private Shared Function PdfFolder() As String
        Dim strFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Created if missing, so that GetFiles does not fail on a first run.
        Directory.CreateDirectory(strFolder)
        Return strFolder
    End Function

    Private Shared Function Pdftotext(ByVal strPdf As String) As String
        ' Runs pdftotext with - as the output, so the text comes back on standard output. The path
        ' is quoted in case it holds spaces.
        Using p As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", """" & strPdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function
End Class

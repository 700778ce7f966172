' Card reading, card initialization and automatic reading, through the main menu and DigiV00109F.

Public Class CardTests
    Inherits TestEnv

    ''' <summary>
    ''' Every trip time is built from this day, so the read trips are saved under the RecData folder
    ''' named by its yyyyMMdd, and the expected start and end texts are formatted from the same
    ''' values.
    ''' </summary>
    Private ReadOnly dtDay As Date = Today.AddDays(-2)

    Public Sub New()
        WriteIni("CompanyName=テスト運輸", "AdminName1=佐藤")
    End Sub

    ''' <summary>
    ''' Odometer and speed figures are in tenths. The first trip runs 125800 - 123450 = 2350, listed
    ''' as 235.0 km with a top speed of 85.3 km/h. The second runs 50120 - 50000 = 120, listed as
    ''' 12.0 km at 60.0 km/h.
    ''' </summary>
    Private Function TwoTrips() As String()
        Return {Trip("山田太郎", 101, "1号車", 201, dtDay.AddHours(8), dtDay.AddHours(17.5), 123450, 125800, 853),
                Trip("山田太郎", 101, "2号車", 202, dtDay.AddHours(18), dtDay.AddHours(20), 50000, 50120, 600)}
    End Function

    ''' <summary>
    ''' The handler must be registered before the click, because the list dialog opens while Click
    ''' runs. It copies the rows and closes the dialog so the click can return. If the dialog never
    ''' opens, the result stays Nothing.
    ''' </summary>
    Private Function ReadCardList() As List(Of String)
        Dim lstRows As List(Of String) = Nothing
        OnDialog("DigiV00108F", Sub(dlg)
                                    lstRows = GridRows(CType(dlg, DigiV00108F).FlxRunList)
                                    dlg.Close()
                                End Sub)
        Using frm As DigiV00100F = ShownMenu()
            Click(frm, "CmdCardRead")
        End Using
        Return lstRows
    End Function

    <Fact>
    Public Sub CardButtonListsTheTripsOfTheCard()
        InsertCard(101, TwoTrips)
        Dim lstRows As List(Of String) = ReadCardList()
        ' The read time is stamped with Now when each trip file is saved, so it is taken from the
        ' grid's seventh field and only checked below for nearness to the present.
        Dim strRead As String = lstRows(0).Split("|"c)(6)
        ' Columns are driver, driver code, car, car code (both codes padded to eight digits),
        ' start, end, read time, distance in km, top speed in km/h and branch number.
        Assert.Equal({"山田太郎|00000101|1号車|00000201|" & dtDay.AddHours(8).ToString("yyyy/MM/dd HH:mm:ss") & "|" & dtDay.AddHours(17.5).ToString("yyyy/MM/dd HH:mm:ss") & "|" & strRead & "|235.0|85.3|001",
                      "山田太郎|00000101|2号車|00000202|" & dtDay.AddHours(18).ToString("yyyy/MM/dd HH:mm:ss") & "|" & dtDay.AddHours(20).ToString("yyyy/MM/dd HH:mm:ss") & "|" & strRead & "|12.0|60.0|001"}, lstRows)
        Assert.True(Math.Abs((CDate(strRead) - Now).TotalMinutes) < 5)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub TripReadAgainIsNotedAndAnotherOfTheSameStartGetsTheNextBranch()
        ' The first read saves both trips as branch 001. The second card repeats trip 0 unchanged,
        ' so its 001 file is found and reported as read before (11). It also holds a copy with top
        ' speed 900: driver, car and start match but the text differs, so that copy gets branch
        ' 002.
        InsertCard(101, TwoTrips)
        ReadCardList()
        InsertCard(101, TwoTrips(0), TwoTrips(0).Replace(",853", ",900"))
        Dim lstRows As List(Of String) = ReadCardList()
        Assert.Equal({"001", "002"}, lstRows.Select(Function(r) r.Split("|"c)(9)))
        ' Two files from the first read plus the one new branch file make three; the repeated trip
        ' writes nothing.
        Assert.Equal(3, Directory.GetFiles(Path.Combine(Root, "Data", "Public", "RecData"), "*", SearchOption.AllDirectories).Length)
    End Sub

    <Fact>
    Public Sub NoCardGivesTheNoCardMessage()
        ' No card was inserted, so card.txt is missing and the driver's code 1000 is shown in
        ' brackets after its text.
        Using frm As DigiV00100F = ShownMenu()
            Click(frm, "CmdCardRead")
        End Using
        Assert.Equal({MsgText("1000") & " (1000)"}, Messages)
    End Sub

    <Fact>
    Public Sub NoReaderInTheSettingsLeavesOnlyReportSearch()
        ' With Reader blank, DTSA_Open answers 9000. The Replace only works if the settings line
        ' holds exactly the reader path under Root; otherwise the file is left as it was.
        File.WriteAllText(CLS99999.gcIniName, File.ReadAllText(CLS99999.gcIniName).Replace("Reader=" & Path.Combine(Root, "Reader"), "Reader="))
        Using frm As DigiV00100F = ShownMenu()
            Assert.False(Ctl(Of Button)(frm, "CmdCardRead").Enabled)
            Assert.False(Ctl(Of Button)(frm, "CmdCardInit").Enabled)
            Assert.True(Ctl(Of Button)(frm, "CmdReport").Enabled)
        End Using
        Assert.Equal({MsgText("9000") & " (9000)"}, Messages)
    End Sub

    <Fact>
    Public Sub CardInitializationAsksAndLeavesAnEmptyCard()
        InsertCard(101, TwoTrips)
        Using frm As DigiV00100F = ShownMenu()
            ' Yes is queued for the confirmation box that the click opens. Under ExecMode 0 the
            ' card is rewritten with driver code 0.
            Answer(DialogResult.Yes)
            Click(frm, "CmdCardInit")
        End Using
        Assert.Equal({"driver,0"}, File.ReadAllLines(Path.Combine(Root, "Reader", "card.txt")))
        Assert.Equal("リーダライタに挿入されているカードを初期化します。" & vbCrLf & "よろしいですか？", Messages(0))
        Assert.Equal(MsgText("13000"), Messages(1))
    End Sub

    <Fact>
    Public Sub CardInitializationInModeOneWritesTheChosenDriver()
        ' Crew master lines are tab-separated: code, name and reading, then three empty fields.
        ' Index 1 in the crew box gives the second line, code 102.
        File.WriteAllLines(CLS99999.grFileName.StrCrewMasterFile, {"101" & vbTab & "山田太郎" & vbTab & "やまだ" & vbTab & "" & vbTab & "" & vbTab & "", "102" & vbTab & "鈴木花子" & vbTab & "すずき" & vbTab & "" & vbTab & "" & vbTab & ""})
        File.WriteAllText(CLS99999.gcIniName, File.ReadAllText(CLS99999.gcIniName).Replace("ExecMode=0", "ExecMode=1"))
        ' Restart reloads the edited settings, so mode 1 is in force when the menu opens.
        Restart()
        InsertCard(101, TwoTrips)
        OnDialog("DigiV01300F", Sub(dlg)
                                    Ctl(Of ComboBox)(dlg, "CmbCrew").SelectedIndex = 1
                                    Click(dlg, "CmdInit")
                                    dlg.Close()
                                End Sub)
        Using frm As DigiV00100F = ShownMenu()
            Click(frm, "CmdCardInit")
        End Using
        Assert.Equal({"driver,102"}, File.ReadAllLines(Path.Combine(Root, "Reader", "card.txt")))
        ' Only the completion message is recorded here; no confirmation box appears in this mode.
        Assert.Equal({MsgText("13000")}, Messages)
    End Sub

    <Fact>
    Public Sub AutomaticReadingListsADroppedDataFileAndClearEmptiesTheList()
        Using frm As DigiV00109F = Shown(New DigiV00109F)
            File.WriteAllLines(Path.Combine(Root, "DigiFile", "rec.d01"), TwoTrips.Select(Function(t) "trip," & t))
            ' The form picks the file up by itself, so the test polls. Rows.Count includes the
            ' caption row, so a count above 1 means at least one trip is listed.
            WaitFor(Function() frm.FlxRunList.Rows.Count > 1)
            Assert.Equal(2, frm.FlxRunList.Rows.Count - 1)
            ' Grid row 2 is the second trip, and column 3 holds its car code padded to eight
            ' digits.
            Assert.Equal("00000202", frm.FlxRunList.GetData(2, 3))
            Assert.False(File.Exists(Path.Combine(Root, "DigiFile", "rec.d01")))
            Click(frm, "CmdClear")
            ' After Clear only the caption row is left, and View is disabled.
            Assert.Equal(1, frm.FlxRunList.Rows.Count)
            Assert.False(Ctl(Of Button)(frm, "CmdView").Enabled)
        End Using
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AutomaticReadingGoesOnPastAFileThatFails()
        Dim strDigi As String = Path.Combine(Root, "DigiFile")
        Dim strThird As String = Trip("鈴木花子", 102, "3号車", 203, dtDay.AddHours(9), dtDay.AddHours(10), 100, 200, 400)
        ' A trip line of fewer than ten fields makes the driver answer 11003, and the message
        ' shows that code after message 11000's text.
        Dim strFileError As String = MsgText("11000") & " (11003)"
        Using frm As DigiV00109F = Shown(New DigiV00109F)
            ' Car codes of the listed rows, joined in order, so that each step can wait for and
            ' compare the whole list.
            Dim fncCars As Func(Of String) = Function() String.Join(",", GridRows(frm.FlxRunList).Select(Function(r) r.Split("|"c)(3)))
            ' a file that the driver refuses does not stop the good file beside it
            File.WriteAllLines(Path.Combine(strDigi, "a.d01"), {"trip,x"})
            File.WriteAllLines(Path.Combine(strDigi, "b.d01"), {"trip," & TwoTrips(0)})
            WaitFor(Function() fncCars() <> "")
            Assert.Equal("00000201", fncCars())
            ' The refused a.d01 is renamed with .bak, and the good trip from b.d01 is still
            ' listed.
            Assert.True(File.Exists(Path.Combine(strDigi, "a.d01.bak")))
            ' a trip read before (code 11) is listed again, and reading goes on
            File.WriteAllLines(Path.Combine(strDigi, "c.d01"), {"trip," & TwoTrips(0)})
            File.WriteAllLines(Path.Combine(strDigi, "d.d01"), {"trip," & TwoTrips(1)})
            ' The count of four is the caption row plus 201 from b, 201 again from c (read before)
            ' and 202 from d; c adds no message.
            WaitFor(Function() frm.FlxRunList.Rows.Count = 4)
            Assert.Equal(4, frm.FlxRunList.Rows.Count)
            Assert.Equal({strFileError}, Messages)
            ' a file that cannot be set aside gives an error, and a later pass sets it aside
            File.WriteAllLines(Path.Combine(strDigi, "e.d01"), {"trip,x"})
            ' An existing e.d01.bak makes setting e.d01 aside fail. Deleting that file lets a
            ' later pass rename e.d01.
            File.WriteAllText(Path.Combine(strDigi, "e.d01.bak"), "")
            WaitFor(Function() Messages.Count = 2)
            File.Delete(Path.Combine(strDigi, "e.d01.bak"))
            WaitFor(Function() Not File.Exists(Path.Combine(strDigi, "e.d01")))
            Assert.True(File.Exists(Path.Combine(strDigi, "e.d01.bak")))
            ' a listed trip file that can no longer be read is left out, not shown with another's values
            File.WriteAllText(CLS99999.dtsFileList.First(Function(f) File.ReadAllText(f).Contains("2号車")), "x")
            File.WriteAllLines(Path.Combine(strDigi, "f.d01"), {"trip," & strThird})
            WaitFor(Function() fncCars().EndsWith("00000203"))
            Assert.Equal("00000201,00000201,00000203", fncCars())
        End Using
        ' The recorded messages are, in order: a's format error, a message starting with 99999's
        ' text, and then two more 11003 messages.
        Assert.StartsWith(MsgText("99999"), Messages(1))
        Assert.Equal({strFileError, strFileError}, Messages.Skip(2))
    End Sub

    <Fact>
    Public Sub StartWithAutoOpensAutomaticReadingAndTakesItsSwitches()
        Dim frmAuto As Form = Nothing
        OnDialog("DigiV00109F", Sub(dlg)
                                    frmAuto = dlg
                                    dlg.Close()
                                End Sub)
        ' The switches are handled inside Main; /PRINT written in capitals still sets the print
        ' flag.
        submain.Main({"/auto", "/min", "/PRINT"})
        ' A dialog's form outlives its closing; its reading timer must not run on into other tests.
        frmAuto.Dispose()
        Assert.True(CLS99999.flgMinimize And CLS99999.flgAutoPrint)
        Assert.Empty(Messages)
        ' These flags are shared, so they are reset for any test run after this one in the same
        ' process.
        CLS99999.flgMinimize = False
        CLS99999.flgAutoPrint = False
    End Sub
End Class

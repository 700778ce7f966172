' The main menu's start-up: first start, administrator sign-in, old data clean-up, version, and
' data management.

Public Class MenuTests
    Inherits TestEnv

    <Fact>
    Public Sub FirstStartAsksForTheCompanyAndShowsItWithTheVersion()
        ' WriteIni also reloads the settings through Restart, so the empty company name is already
        ' in effect when Main starts.
        WriteIni("CompanyName=")
        Dim frmMenu As DigiV00100F = Nothing
        ' Handlers wait in a queue per form key, and the dialog timer runs the next one only when
        ' a modal, visible form with that key is on top.
        OnDialog("DigiV01200F", Sub(dlg)
                                    SetText(dlg, "TxtCompany", "新会社")
                                    Click(dlg, "CmdRegist")
                                End Sub)
        ' The timer matches modal forms only, so this handler fires only because Main shows the
        ' menu as a dialog.
        OnDialog("DigiV00100F", Sub(dlg)
                                    ' Kept so the test can tell afterwards that this handler ran.
                                    ' If it never did, frmMenu stays Nothing and the NotNull check
                                    ' fails.
                                    frmMenu = CType(dlg, DigiV00100F)
                                    Assert.Equal("会社名：新会社", frmMenu.LblCompanyName.Text)
                                    Dim ver As Version = GetType(DigiV00100F).Assembly.GetName.Version
                                    ' Major, minor and build are each padded to two digits, so
                                    ' version 1.2.3 gives V01L02E03.
                                    Assert.Equal(String.Format("V{0:00}L{1:00}E{2:00}", ver.Major, ver.Minor, ver.Build), frmMenu.lblVer.Text)
                                    ' With no administrator, only administrator registration and End are on.
                                    Assert.False(Ctl(Of Button)(dlg, "CmdReport").Enabled)
                                    Assert.True(Ctl(Of Button)(dlg, "CmdManagementAdmin").Enabled)
                                    ' Ending the menu lets Main return, so the test can go on.
                                    Click(dlg, "CmdEnd")
                                End Sub)
        submain.Main({})
        Assert.NotNull(frmMenu)
        Assert.Equal("新会社", IniValue("CompanyName"))
        ' This also catches failed asserts inside the handlers above, because the timer catches
        ' their exceptions and records them in Messages.
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub FirstStartEndsWhenTheCompanyStaysEmpty()
        WriteIni("CompanyName=")
        OnDialog("DigiV01200F", Sub(dlg) dlg.Close())
        ' The menu is shown directly, not through Main, so the test can check afterwards whether
        ' it disposed itself.
        Dim frm As New DigiV00100F
        frm.Show()
        Pump()
        Assert.True(frm.IsDisposed)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub SignInRefusesAWrongPasswordAndTakesTheRightOne()
        ' Slot 3 holds the FncGetMd5Hash of 4321, so only typing 4321 matches.
        WriteIni("CompanyName=テスト運輸", "BranchName=本社", "AdminName3=田中", "AdminPass3=" & CLS99999.FncGetMd5Hash("4321"))
        ' Reset so that the 3 asserted at the end can only come from this sign-in.
        CLS99999.gIntKanriNo = 0
        OnDialog("DigiV00103F", Sub(dlg)
                                    ' The wrong password keeps the dialog open and raises one
                                    ' message box, which the timer answers with OK. The right
                                    ' password then closes the dialog.
                                    For Each strPass As String In {"1111", "4321"}
                                        SetText(dlg, "TxtPass", strPass)
                                        Click(dlg, "CmdOK")
                                    Next
                                End Sub)
        Using frm As DigiV00100F = Shown(New DigiV00100F)
            Assert.True(frm.Visible)
            ' With a branch name set, it follows the company after full-width spaces. The first
            ' test has no branch and shows the company alone.
            Assert.Equal("会社名：テスト運輸　　営業所名：本社", frm.LblCompanyName.Text)
            Assert.True(Ctl(Of Button)(frm, "CmdReport").Enabled)
        End Using
        Assert.Equal(3, CLS99999.gIntKanriNo)
        Assert.Equal({MsgText("00011")}, Messages)
    End Sub

    <Fact>
    Public Sub CancelledSignInClosesTheMenu()
        ' and the start goes no further: old trip folders stay
        Dim strOld As String = Path.Combine(Root, "Data", "Public", "RecData", Today.AddDays(-400).ToString("yyyyMMdd"))
        ' Dated 400 days back, far beyond the SavePeriod of 30 that WriteIni writes, so a start
        ' that reached the clean-up would delete it.
        Directory.CreateDirectory(strOld)
        WriteIni("CompanyName=テスト運輸", "AdminName1=佐藤")
        OnDialog("DigiV00103F", Sub(dlg) Click(dlg, "CmdEnd"))
        Using frm As DigiV00100F = Shown(New DigiV00100F)
            Assert.False(frm.Visible)
        End Using
        Assert.Equal(0, CLS99999.gIntKanriNo)
        ' The folder is still there, so the clean-up did not run once the sign-in was cancelled.
        Assert.True(Directory.Exists(strOld))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub StartDeletesTripFoldersOlderThanTheSavePeriodOnly()
        Dim strRecData As String = Path.Combine(Root, "Data", "Public", "RecData")
        ' With SavePeriod=30, the folders from 0 and 30 days ago stay and those from 31 and 400
        ' days ago go, so day 30 itself is kept.
        For Each intDays As Integer In {0, 30, 31, 400}
            Directory.CreateDirectory(Path.Combine(strRecData, Today.AddDays(-intDays).ToString("yyyyMMdd")))
        Next
        WriteIni("CompanyName=テスト運輸", "AdminName1=佐藤")
        ' Showing the signed-in menu is enough to run the clean-up.
        Using frm As DigiV00100F = ShownMenu()
        End Using
        ' yyyyMMdd names sort as text in date order, so the older kept folder comes first.
        Assert.Equal({Today.AddDays(-30).ToString("yyyyMMdd"), Today.ToString("yyyyMMdd")}, Directory.GetDirectories(strRecData).Select(Function(d) Path.GetFileName(d)).OrderBy(Function(d) d))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub DataScreenSavesThePeriodAndBacksUpTheData()
        Dim strBackup As String = Path.Combine(Root, "backup")
        Directory.CreateDirectory(strBackup)
        File.WriteAllText(Path.Combine(Root, "Data", "Public", "RecData", "trip.dts"), "x")
        WriteIni("CompanyName=テスト運輸", "AdminName1=佐藤")
        OnDialog("DigiV01800F", Sub(dlg)
                                    ' A period that is not a number comes first, then a valid one.
                                    ' Only 90 must reach the file.
                                    SetText(dlg, "TxtSavePeriod", "12x")
                                    Click(dlg, "CmdSave")
                                    SetText(dlg, "TxtSavePeriod", "90")
                                    Click(dlg, "CmdSave")
                                    ' The path is set straight on the form's folder browser. The
                                    ' DialogForm handler below answers OK to whatever dialog opens
                                    ' under that key.
                                    CType(dlg, DigiV01800F).FbdBackup.SelectedPath = strBackup
                                    Click(dlg, "CmdBackup")
                                    dlg.Close()
                                End Sub)
        OnDialog("DialogForm", Sub(dlg) dlg.DialogResult = DialogResult.OK)
        Using frm As DigiV00100F = ShownMenu()
            Click(frm, "CmdManagementData")
        End Using
        Assert.Equal("90", IniValue("SavePeriod"))
        Assert.Equal("テスト運輸", IniValue("CompanyName"))
        ' The backup keeps the Data tree's layout under the chosen folder.
        Assert.Equal("x", File.ReadAllText(Path.Combine(strBackup, "Data", "Public", "RecData", "trip.dts")))
        Assert.Equal({MsgText("00004"), MsgText("00003")}, Messages)
    End Sub
End Class

' The common module's settings and checks, the company screen and the administrator screens.

Public Class CommonTests
    Inherits TestEnv

    <Fact>
    Public Sub CompanyScreenStoresTheNamesAndRefusesAControlCharacter()
        ' Spaces around the name are dropped when it is stored, and Register is off right after a
        ' save.
        Using frm As DigiV01200F = Shown(New DigiV01200F)
            SetText(frm, "TxtCompany", "  株式会社サンプル ")
            SetText(frm, "TxtBranch", "横浜営業所")
            Click(frm, "CmdRegist")
            Assert.Empty(Messages)
            Assert.False(Ctl(Of Button)(frm, "CmdRegist").Enabled)

            ' A tab is refused with 00020 and nothing is stored, so after Restart the first,
            ' trimmed name is still there.
            SetText(frm, "TxtCompany", "株式" & vbTab & "会社")
            Click(frm, "CmdRegist")
            Assert.Equal({MsgText("00020")}, Messages)
        End Using
        Restart()
        Assert.Equal("株式会社サンプル", CLS99999.grGeneral.StrCompanyName)
        Assert.Equal("横浜営業所", CLS99999.grGeneral.StrBranchName)
        ' Saving the company rewrites the settings file but keeps the ExecMode line as it was.
        Assert.Equal("ExecMode=0", File.ReadAllLines(CLS99999.gcIniName).First(Function(l) l.StartsWith("ExecMode")))
    End Sub

    <Fact>
    Public Sub CompanyScreenLeavesRegistrationOffForAnEmptyName()
        ' A name of spaces only counts as empty: Register stays off, and the click leaves the
        ' stored name as the test settings had it.
        Using frm As DigiV01200F = Shown(New DigiV01200F)
            SetText(frm, "TxtCompany", "   ")
            Assert.False(Ctl(Of Button)(frm, "CmdRegist").Enabled)
            Click(frm, "CmdRegist")
        End Using
        Restart()
        Assert.Equal("テスト運輸", CLS99999.grGeneral.StrCompanyName)
    End Sub

    ''' <summary>Opens administrator slot 1's dialog from the registration screen and fills it.</summary>
    Private Sub RegisterAdmin(ByVal frm As DigiV00900F, ByVal strName As String, ByVal strPass1 As String, ByVal strPass2 As String)
        OnDialog("Digiv00901F", Sub(dlg)
                                    SetText(dlg, "TxtAdminName", strName)
                                    SetText(dlg, "TxtPass1", strPass1)
                                    SetText(dlg, "TxtPass2", strPass2)
                                    Click(dlg, "CmdSave")
                                    dlg.Close()
                                End Sub)
        Click(frm, "Cmd_Admin1")
    End Sub

    <Fact>
    Public Sub AdministratorIsRegisteredWithItsPasswordHash()
        ' The dialog's Save only fills this screen's name box. The screen's own CmdSave writes the
        ' settings, where the password is kept as FncGetMd5Hash of 1234, not as text.
        Using frm As DigiV00900F = Shown(New DigiV00900F)
            RegisterAdmin(frm, "佐藤", "1234", "1234")
            Assert.Equal("佐藤", frm.TxtAdminName1.Text)
            Click(frm, "CmdSave")
        End Using
        Restart()
        Assert.Equal("佐藤", CLS99999.grGeneral.StrAdminName1)
        Assert.Equal(CLS99999.FncGetMd5Hash("1234"), CLS99999.grGeneral.StrAdminPass1)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub AdministratorWithPasswordsThatDoNotMatchIsRefused()
        Using frm As DigiV00900F = Shown(New DigiV00900F)
            ' the mismatch's message, then No to saving the dialog's entries on closing it
            Answer(DialogResult.OK, DialogResult.No)
            RegisterAdmin(frm, "佐藤", "1234", "9999")
            Assert.Equal("", frm.TxtAdminName1.Text)
            ' Yes to saving on closing the dialog: the mismatch's message, and the dialog stays open
            OnDialog("Digiv00901F", Sub(dlg)
                                        SetText(dlg, "TxtAdminName", "佐藤")
                                        SetText(dlg, "TxtPass1", "1234")
                                        SetText(dlg, "TxtPass2", "9999")
                                        ' Yes answers the close prompt (00001). The save then
                                        ' fails with 00027 (OK), and the dialog stays visible. The
                                        ' second Close gets No. Together with the first run this
                                        ' gives 00027, 00001, 00001, 00027, 00001.
                                        Answer(DialogResult.Yes, DialogResult.OK, DialogResult.No)
                                        dlg.Close()
                                        Assert.True(dlg.Visible)
                                        dlg.Close()
                                    End Sub)
            Click(frm, "Cmd_Admin1")
            Assert.Equal("", frm.TxtAdminName1.Text)
        End Using
        Assert.Equal({"00027", "00001", "00001", "00027", "00001"}.Select(AddressOf MsgText), Messages)
        Restart()
        ' Neither refused attempt reached the settings file.
        Assert.Equal("", CLS99999.grGeneral.StrAdminName1)
    End Sub

    <Fact>
    Public Sub AdministratorsAreNotSavedWhileANameIsTooLong()
        ' Administrator 2's stored name is 33 characters long. The screen refuses to save with
        ' 00012 even though slot 1 is valid, and CmdSave stays enabled.
        WriteIni("CompanyName=テスト運輸", "AdminName2=" & New String("長"c, 33))
        Using frm As DigiV00900F = Shown(New DigiV00900F)
            RegisterAdmin(frm, "佐藤", "1234", "1234")
            Click(frm, "CmdSave")
            Assert.True(Ctl(Of Button)(frm, "CmdSave").Enabled)
            ' No to saving on closing
            Answer(DialogResult.No)
        End Using
        ' Only the first message is checked; later ones are not.
        Assert.Equal({MsgText("00012")}, Messages.Take(1))
        Restart()
        Assert.Equal("", CLS99999.grGeneral.StrAdminName1)
    End Sub

    <Fact>
    Public Sub PasswordChangeNeedsTheOldPassword()
        WriteIni("CompanyName=テスト運輸", "AdminName1=佐藤", "AdminPass1=" & CLS99999.FncGetMd5Hash("1234"))
        Using frm As DigiV00900F = Shown(New DigiV00900F)
            ' the wrong password's message, then No to saving on closing that dialog
            Answer(DialogResult.OK, DialogResult.No)
            ' The first pass gives the wrong old password 1111 and gets 00011, then No on closing.
            ' The second pass gives 1234, and the new password is taken.
            For Each strOld As String In {"1111", "1234"}
                OnDialog("Digiv00902F", Sub(dlg)
                                            SetText(dlg, "TxtOldPass", strOld)
                                            SetText(dlg, "TxtNewPass1", "5678")
                                            SetText(dlg, "TxtNewPass2", "5678")
                                            Click(dlg, "CmdSave")
                                            dlg.Close()
                                        End Sub)
                Click(frm, "Cmd_AdminPass1")
            Next
            ' Only this Save writes the new hash to the settings file.
            Click(frm, "CmdSave")
        End Using
        Assert.Equal(MsgText("00011"), Messages(0))
        Restart()
        Assert.Equal(CLS99999.FncGetMd5Hash("5678"), CLS99999.grGeneral.StrAdminPass1)
    End Sub

    <Fact>
    Public Sub AdministratorIsDeletedWithTheRightPasswordOnly()
        WriteIni("CompanyName=テスト運輸", "AdminName1=佐藤", "AdminPass1=" & CLS99999.FncGetMd5Hash("1234"), "AdminName2=田中")
        Using frm As DigiV00900F = Shown(New DigiV00900F)
            ' One run of the dialog first tries 9, which gives 00011, then 1234, which clears slot
            ' 1. Slot 2 is left as it was.
            OnDialog("Digiv00903F", Sub(dlg)
                                        For Each strPass As String In {"9", "1234"}
                                            SetText(dlg, "TxtPass", strPass)
                                            Click(dlg, "CmdDelete")
                                        Next
                                        dlg.Close()
                                    End Sub)
            Click(frm, "Cmd_Admin1")
            Assert.Equal("", frm.TxtAdminName1.Text)
            Click(frm, "CmdSave")
        End Using
        Assert.Equal({MsgText("00011")}, Messages)
        Restart()
        Assert.Equal("", CLS99999.grGeneral.StrAdminName1)
        Assert.Equal("田中", CLS99999.grGeneral.StrAdminName2)
    End Sub

    <Fact>
    Public Sub TextCheckTrimsAndGivesOneCodeForEachFault()
        Dim strMsg As String = ""
        Dim strText As String = "  12 "
        ' strText is passed by reference, so the trimmed text comes back in it.
        Assert.Equal(0, CLS99999.FncTextChk(strText, False, 8, 1, strMsg))
        Assert.Equal("12", strText)
        ' With the second argument True, blank text passes; with False it gives -1.
        Assert.Equal(0, CLS99999.FncTextChk("  ", True, 8, 0, strMsg))
        Assert.Equal(-1, CLS99999.FncTextChk("  ", False, 8, 0, strMsg))
        ' Nine characters against a limit of 8 give -2. Eight kana pass, so the limit counts
        ' characters.
        Assert.Equal(-2, CLS99999.FncTextChk("123456789", False, 8, 1, strMsg))
        Assert.Equal(0, CLS99999.FncTextChk("あいうえおかきく", False, 8, 0, strMsg))
        ' With 1 in the fourth argument only half-width digits pass: a letter or full-width digits
        ' give -3.
        Assert.Equal(-3, CLS99999.FncTextChk("12a", False, 8, 1, strMsg))
        Assert.Equal(-3, CLS99999.FncTextChk("１２", False, 8, 1, strMsg))
        ' A control character such as a tab gives -4.
        Assert.Equal(-4, CLS99999.FncTextChk("a" & vbTab & "b", False, 8, 0, strMsg))
    End Sub

    <Fact>
    Public Sub SettingsSectionIsWrittenAndTheOthersKept()
        Dim strMsg As String = ""
        ' Only the Setting section is written. The period is kept, but the company name changed in
        ' memory is not saved, and the Reader value outside that section survives.
        CLS99999.grSetting.IntSavePeriod = 90
        CLS99999.grGeneral.StrCompanyName = "別の会社"
        Assert.True(CLS99999.FncIniUpdate("Setting", strMsg), strMsg)
        Restart()
        Assert.Equal(90, CLS99999.grSetting.IntSavePeriod)
        Assert.Equal("テスト運輸", CLS99999.grGeneral.StrCompanyName)
        Assert.Equal(Path.Combine(Root, "Reader"), IniValue("Reader"))
    End Sub

    <Fact>
    Public Sub SettingsFileThatCannotBeReadGivesFalse()
        Dim strMsg As String = ""
        ' Without a settings file, reading fails with False and fills the message.
        File.Delete(CLS99999.gcIniName)
        Assert.False(CLS99999.FncIniRead(strMsg))
        Assert.NotEqual("", strMsg)
    End Sub
End Class

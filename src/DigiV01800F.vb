''' <summary>
''' Data management: the data save period (days, used by the main menu's clean-up of old trip
''' folders) and a backup copy of the data folder's Data into a folder the user picks.
''' </summary>
Public Class DigiV01800F

    Private Sub DigiV01800F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strMsg As String = ""
        Try
            Call CLS99999.FncFormCtlMuteSet(Me, strMsg)
            TxtSavePeriod.Text = CStr(CLS99999.grSetting.IntSavePeriod)
            ' Setting the text above fires TextChanged, which enables Save, so it is disabled
            ' after.
            CmdSave.Enabled = False
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01800F.DigiV01800F_Load", Err.Description, "")
        End Try
    End Sub

    Private Sub TxtSavePeriod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSavePeriod.TextChanged
        CmdSave.Enabled = True
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim strMsg As String = ""
        Dim strValue As String = TxtSavePeriod.Text
        Dim intRet As Integer
        Try
            ' Trims strValue in place and requires a value of at most four characters and digits
            ' only, so periods from 0 to 9999 pass.
            intRet = CLS99999.FncTextChk(strValue, False, 4, 1, strMsg)
            If intRet <> 0 Then
                ' Choose maps -1 to 00009, -2 to 00012, -3 to 00004 and -4 to 00020.
                CLS99999.FncReadErrMsg(Choose(-intRet, "00009", "00012", "00004", "00020"), strMsg)
                TxtSavePeriod.Focus()
                Exit Sub
            End If
            ' Written to grSetting before the file, so the new period is in effect even if
            ' FncIniUpdate fails.
            CLS99999.grSetting.IntSavePeriod = CInt(strValue)
            If CLS99999.FncIniUpdate("Setting", strMsg) Then
                ' Shows the trimmed value; that fires TextChanged, hence Save is disabled after
                ' it.
                TxtSavePeriod.Text = strValue
                CmdSave.Enabled = False
            End If
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01800F.CmdSave_Click", Err.Description, "")
        End Try
    End Sub

    Private Sub CmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBackup.Click
        Dim strMsg As String = ""
        Try
            If FbdBackup.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' The third argument True overwrites files already in the chosen folder's Data.
            My.Computer.FileSystem.CopyDirectory(Trim(CLS99999.grPathName.StrDataFolder) & "\Data", IO.Path.Combine(FbdBackup.SelectedPath, "Data"), True)
            Me.Cursor = Cursors.Default
            CLS99999.FncReadErrMsg("00003", strMsg)
        Catch ex As Exception
            ' The cursor is reset before the error box so a failed copy does not leave the wait
            ' cursor.
            Me.Cursor = Cursors.Default
            Call CLS99999.FncRebootErrMsg("DigiV01800F.CmdBackup_Click", Err.Description, "")
        End Try
    End Sub
End Class

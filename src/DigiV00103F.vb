''' <summary>
''' Administrator sign-in at start. The right password of a registered administrator sets
''' CLS99999.gIntKanriNo to that administrator's number (1 to 12) and closes; End leaves it 0.
''' </summary>
Public Class DigiV00103F

    'CmbAdmin の各行の管理者番号
    Private lstAdminNo As New List(Of Integer)

    Private Function FncGeneral(ByVal strField As String, ByVal intNo As Integer) As String
        Return CStr(GetType(CLS99999.GENERAL_TBL).GetField(strField & intNo).GetValue(CLS99999.grGeneral))
    End Function

    Private Sub DigiV00103F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strMsg As String = ""
        Try
            Call CLS99999.FncFormCtlMuteSet(Me, strMsg)
            For intNo As Integer = 1 To 12
                If FncGeneral("StrAdminName", intNo).Trim <> "" Then
                    CmbAdmin.Items.Add(FncGeneral("StrAdminName", intNo).Trim)
                    lstAdminNo.Add(intNo)
                End If
            Next
            CmbAdmin.SelectedIndex = 0
            TxtPass.Select()
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00103F.DigiV00103F_Load", Err.Description, "")
        End Try
    End Sub

    Private Sub CmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOK.Click
        Dim strMsg As String = ""
        Dim strPass As String
        Try
            strPass = FncGeneral("StrAdminPass", lstAdminNo(CmbAdmin.SelectedIndex))
            ' As the password change screen checks: an empty stored password takes an empty entry,
            ' any other is compared as its hash.
            If (strPass = "" And TxtPass.Text = "") Or (strPass <> "" And CLS99999.FncGetMd5Hash(TxtPass.Text) = strPass) Then
                CLS99999.gIntKanriNo = lstAdminNo(CmbAdmin.SelectedIndex)
                Me.Close()
            Else
                CLS99999.FncReadErrMsg("00011", strMsg)
                TxtPass.Text = ""
                TxtPass.Focus()
            End If
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00103F.CmdOK_Click", Err.Description, "")
        End Try
    End Sub
End Class

''' <summary>
''' Card initialization with a driver chosen from the crew register (exec modes 1 and 2). The
''' result is handled as the main menu's subCardInit handles it.
''' </summary>
Public Class DigiV01300F

    Private Sub DigiV01300F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strMsg As String = ""
        Try
            Call CLS99999.FncFormCtlMuteSet(Me, strMsg)
            For i As Integer = 0 To CLS99999.gdtCrew.Count - 1
                ' Items follow gdtCrew's row order, so SelectedIndex in cmdInit_Click indexes the
                ' same row.
                CmbCrew.Items.Add(CLS99999.gdtCrew(i).JyoumuinCd & " " & CLS99999.gdtCrew(i).JyoumuinNm)
            Next
            '乗務員が未登録なら初期化できない
            CmdInit.Enabled = CmbCrew.Items.Count > 0
            If CmbCrew.Items.Count > 0 Then CmbCrew.SelectedIndex = 0
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01300F.DigiV01300F_Load", Err.Description, "")
        End Try
    End Sub

    Private Sub cmdInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdInit.Click
        Dim strMsg As String = ""
        Dim lRet As Long
        Try
            '初期化ダイアログを表示させる
            lblCardInitDialog.Visible = True
            ' Refresh paints the label before the blocking card call, and again after it is
            ' hidden.
            Me.Refresh()

            ' The crew code is stored as Double and converted here with CInt.
            lRet = DigiV99999.DTSA_CardInit(1, 1, CInt(CLS99999.gdtCrew(CmbCrew.SelectedIndex).JyoumuinCd), 1, 0)

            lblCardInitDialog.Visible = False
            Me.Refresh()

            ' 0, 1001 and 1002 all report success with message 13000; the listed card and file
            ' codes and any code from 11000 up show the driver's message through FncDLLErr; any
            ' other code shows 9020.
            Select Case lRet
                Case 0, 1001, 1002      'OK, SAMECARD, OTHERCARD
                    Call CLS99999.FncReadErrMsg("13000", strMsg)
                Case 1000, 1003, 2000, 2021, 8000, 9000, 9010, 9020, 9030, Is >= 11000
                    'カード関連、ファイル関連のエラー
                    Call CLS99999.FncDLLErr(lRet)
                Case Else
                    Call CLS99999.FncReadErrMsg("9020", strMsg)     'NOINIT
            End Select
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01300F.cmdInit_Click", Err.Description, "")
            ' An exception leaves the label shown, so it is hidden here too.
            lblCardInitDialog.Visible = False
            Me.Refresh()
        End Try
    End Sub
End Class

' Edits the company and branch names held in CLS99999.grGeneral and saves them through the
' "General" settings update. On load the stored names are read into two text boxes, and typing in
' either box re-enables the register button. Registering, or closing the form with unsaved edits,
' validates both fields before writing them back. LoadedCompanyName keeps the company name held at
' load time; when it is empty, a successful register closes the form and a save made while closing
' ends the application.
Option Strict Off
Option Explicit On 

Imports VB = Microsoft.VisualBasic
Public Class DigiV01200F
    ''' <summary>
    ''' Empty until Load assigns it, and it stays empty if FncFormCtlMuteSet fails. Any blank value
    ''' switches on the close-after-save and end-application paths below, and leaves CmdEnd's
    ''' caption unchanged.
    ''' </summary>
    Public LoadedCompanyName As String = ""

    ''' <summary>
    ''' A close with no company text, or with CmdRegist disabled (nothing changed since load or the
    ''' last save), goes ahead with no prompt and no save.
    ''' </summary>
    Private Sub DigiV01200F_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim lr_gMsg As String = ""
        Dim ar_gMsg() As String = Nothing
        Call CLS99999.SubOtherMuteSet(Me.Name, 1, 3, ar_gMsg, lr_gMsg) '使用する ｲﾍﾞﾝﾄを切替る        
        Try

            If Trim(TxtCompany.Text) <> "" Then

                '終了時画面項目チェック（追加）
                If CmdRegist.Enabled = True Then
                    ' A "No" answer lets the form close without saving. "Cancel" keeps it open.
                    ' Only "Yes" goes on to validate and save.
                    Select Case CLS99999.FncReadErrMsg("00001", lr_gMsg)
                        Case vbNo
                            Exit Sub
                        Case vbCancel '再入力
                            e.Cancel = True
                            Exit Sub
                        Case vbYes 'OK
                        Case Else
                            Exit Sub
                    End Select


                    ' A validation failure cancels the close, so the user stays on the field that
                    ' Fnc_textChack focused.
                    If Fnc_textChack() = False Then
                        e.Cancel = True

                    Else
                        'DB更新
                        CLS99999.grGeneral.StrCompanyName = TxtCompany.Text.Trim
                        CLS99999.grGeneral.StrBranchName = TxtBranch.Text.Trim

                        Call Sub_updataIni("General")

                        ' End stops the whole application at once, not just this form, so a first
                        ' save made while closing also exits the program.
                        If LoadedCompanyName = "" Then
                            End
                        End If

                    End If
                End If
            End If
            Exit Sub
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01200F.DigiV01200F_FormClosing", Err.Description, LP_Sql:="")
        End Try
    End Sub

    Private Sub DigiV01200F_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With Me
            .Width = 500
            .Height = 360
        End With
        Try
            Dim lr_gMsg As String = ""
            ' The width and height are fixed above on every load.
            TxtCompany.Select()
            ' When this returns False, LoadedCompanyName stays empty, so the form acts as if no
            ' company name were stored.
            If CLS99999.FncFormCtlMuteSet(Me, lr_gMsg) = True Then '使用する ｺﾝﾄﾛｰﾙを切替る
            Else
                Call sub_frmload()
                Exit Sub
            End If

            ' This is taken before sub_frmload calls FncIniRead, so it holds grGeneral's company
            ' name as it stood when the form opened.
            LoadedCompanyName = CLS99999.grGeneral.StrCompanyName

            Call sub_frmload()

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01200F.DigiV01200F_Load", Err.Description, LP_Sql:="")
        End Try
    End Sub

    ''' <summary>
    ''' This also reloads the form after a failed settings update. If the settings cannot be read,
    ''' End terminates the process.
    ''' </summary>
    Private Sub sub_frmload()
        Dim lr_gMsg As String = ""
        Dim ar_gMsg() As String = Nothing
        Call CLS99999.SubOtherMuteSet(Me.Name, 1, 3, ar_gMsg, lr_gMsg) '使用する ｲﾍﾞﾝﾄを切替る        
        Try
            If CLS99999.FncIniRead(lr_gMsg) = False Then End

            TxtCompany.Text = CLS99999.grGeneral.StrCompanyName
            TxtBranch.Text = CLS99999.grGeneral.StrBranchName
            LblExplanation.Font = New System.Drawing.Font(LblExplanation.Font.Name, LblExplanation.Font.Size, System.Drawing.FontStyle.Bold)
            LblTitle_Branch.Font = New System.Drawing.Font(LblTitle_Branch.Font.Name, LblTitle_Branch.Font.Size, System.Drawing.FontStyle.Bold)
            LblTitle_Company.Font = New System.Drawing.Font(LblTitle_Company.Font.Name, LblTitle_Company.Font.Size, System.Drawing.FontStyle.Bold)
            CmdEnd.Font = New System.Drawing.Font(CmdEnd.Font.Name, CmdEnd.Font.Size, System.Drawing.FontStyle.Bold)
            CmdRegist.Font = New System.Drawing.Font(CmdRegist.Font.Name, CmdRegist.Font.Size, System.Drawing.FontStyle.Bold)
            ' The caption comes from element 2 of ar_gMsg, and only when a company name was held
            ' at load.
            If Trim(LoadedCompanyName) <> "" Then
                CmdEnd.Text = ar_gMsg(2)
            End If


            ' Setting the two Text properties above raises TextChanged, which may have enabled
            ' CmdRegist; disabling it here marks the loaded values as unchanged.
            CmdRegist.Enabled = False
            CmdEnd.Enabled = True


        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01200F.sub_frmload", Err.Description, LP_Sql:="")
        End Try
    End Sub

    ''' <summary>
    ''' Checks the company field first and then the branch field, stopping at the first failure. An
    ''' exception also returns False, because retVar is set True only after both checks pass.
    ''' </summary>
    Private Function Fnc_textChack() As Boolean
        Dim retVar As Boolean
        Dim LP_ChkTxt As String = ""
        Dim intChkRet As Integer = 0
        Dim strMsg As String = ""
        Dim LP_MsgNo As String = ""
        Dim intCnt As Integer = 0
        Try
            retVar = False

            For intCnt = 1 To 2
                Select Case intCnt
                    Case 1 '会社名
                        LP_ChkTxt = TxtCompany.Text.Trim
                        ' Both fields use the same 32 limit and 0 argument; only the Boolean
                        ' differs, False for company and True for branch.
                        intChkRet = CLS99999.FncTextChk(LP_ChkTxt, False, 32, 0, strMsg)
                    Case 2 '支店名           
                        LP_ChkTxt = TxtBranch.Text.Trim
                        intChkRet = CLS99999.FncTextChk(LP_ChkTxt, True, 32, 0, strMsg)
                End Select


                If intChkRet = 0 Then
                    Select Case intCnt
                        Case 1 '会社名
                            ' Writing the trimmed value back raises TextChanged again, which
                            ' re-evaluates CmdRegist.
                            TxtCompany.Text = LP_ChkTxt
                        Case 2 '支店名           
                            TxtBranch.Text = LP_ChkTxt
                    End Select
                Else
                    ' A failing code outside -1 to -4 leaves LP_MsgNo empty, and that is what gets
                    ' passed to FncReadErrMsg.
                    Select Case intChkRet
                        Case -1     'Null(ADD 2010/04/01)
                            LP_MsgNo = "00009"
                        Case -2     '指定バイト数を超える(ADD 2010/04/01)
                            LP_MsgNo = "00012"
                        Case -3     '数値変換エラー(ADD 2010/04/01)
                            LP_MsgNo = "00004"
                        Case -4 '禁則文字チェック
                            LP_MsgNo = "00020"
                    End Select
                    Call CLS99999.FncReadErrMsg(LP_MsgNo, strMsg)
                    Select Case intCnt
                        Case 1 '会社名
                            TxtCompany.Focus()
                        Case 2 '支店名           
                            TxtBranch.Focus()
                    End Select

                    Return retVar
                End If
            Next

            retVar = True

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01200F.Fnc_textChack", Err.Description, LP_Sql:="")
        End Try

        Return retVar

    End Function

    ''' <summary>
    ''' Only the company field decides this. For example, a branch of "Osaka" with a blank company
    ''' still leaves registering disabled.
    ''' </summary>
    Private Sub Sub_changeChack()
        Try
            If Trim(TxtCompany.Text) <> "" Then
                CmdRegist.Enabled = True
            Else
                CmdRegist.Enabled = False
            End If

            Exit Sub
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01200F.Sub_changeChack", Err.Description, LP_Sql:="")
        End Try
    End Sub

    Private Sub Sub_updataIni(ByVal Sinidata As String)
        Dim lr_gMsg As String = ""
        Try

            ' On a failed update the form is refilled from the stored settings, which also
            ' replaces the user's entries and disables CmdRegist.
            If CLS99999.FncIniUpdate(Sinidata, lr_gMsg) = True Then Exit Sub
            sub_frmload()
            Exit Sub
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01200F.Sub_updataIni", Err.Description, LP_Sql:="")
        End Try
    End Sub
    Private Sub SubMeisai_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBranch.TextChanged, TxtCompany.TextChanged
        Try
            Call Sub_changeChack()
            Exit Sub
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01200F.SubMeisai_TextChanged", Err.Description, LP_Sql:="")
        End Try
    End Sub

    Private Sub Meisai_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBranch.GotFocus, TxtCompany.GotFocus
        Try

            ' sender is an Object, so with Option Strict Off, Text, SelectAll, name and ImeMode
            ' are all resolved at run time.
            If sender.Text.Trim <> "" Then
                sender.SelectAll()
            End If
            Select Case sender.name
                Case "TxtCompany", "TxtBranch"
                    sender.ImeMode = System.Windows.Forms.ImeMode.[On]
                Case Else
                    sender.ImeMode = System.Windows.Forms.ImeMode.Off
            End Select

            Exit Sub
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01200F.Meisai_GotFocus", Err.Description, LP_Sql:="")
        End Try
    End Sub
    ''' <summary>
    ''' The order matters here. Validate first, then trim, copy to grGeneral and save, and only then
    ''' disable CmdRegist.
    ''' </summary>
    Private Sub CmdRegist_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdRegist.Click
        Try

            Dim lr_gMsg As String = ""
            Dim ar_gMsg() As String = Nothing
            Call CLS99999.SubOtherMuteSet(Me.Name, 1, 3, ar_gMsg, lr_gMsg) '使用する ｲﾍﾞﾝﾄを切替る        
            If Fnc_textChack() = False Then
                Exit Sub
            End If
            'TrimをかけてTextBoxへ戻す
            TxtCompany.Text = TxtCompany.Text.Trim
            TxtBranch.Text = TxtBranch.Text.Trim

            'DB更新
            CLS99999.grGeneral.StrCompanyName = TxtCompany.Text.Trim
            CLS99999.grGeneral.StrBranchName = TxtBranch.Text.Trim
            Call Sub_updataIni("General")

            ' This must happen before Me.Close below. Otherwise FormClosing would see pending
            ' edits and prompt to save the same values again.
            CmdRegist.Enabled = False
            TxtCompany.Focus()

            ' With no company name held at load, a successful register closes the form, and
            ' FormClosing then passes through without prompting.
            If Trim(LoadedCompanyName) = "" Then
                Me.Close()
            End If
            ' Reloads the saved settings into grGeneral. A read failure ends the application.
            If CLS99999.FncIniRead(lr_gMsg) = False Then End


            Exit Sub
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01200F.cmdRegist_Click", Err.Description, LP_Sql:="")
        End Try
    End Sub

    ''' <summary>
    ''' Constructs a separate instance of this form inside Using, calls Close on that instance, and
    ''' disposes it when the block ends.
    ''' </summary>
    Private Sub CmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdEnd.Click
        Try
            Using frmObj As New DigiV01200F
                frmObj.Close()
            End Using


            Exit Sub
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01200F.CmdEnd_Click", Err.Description, LP_Sql:="")
        End Try
    End Sub
End Class

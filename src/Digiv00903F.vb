''' <summary>
''' Lets the user clear one of twelve administrator name and password slots held in
''' CLS99999.grGeneral, where the slot number comes from the AdminNameFlag of the DigiV00900F form
''' kept in the DigiV00900F field. The opener is expected to hand its own form over through Instance
''' before showing this one, because Load immediately copies that form's matching name box into
''' TxtAdminName. CmdDelete_Click checks the typed password against the slot and, when the check
''' passes, blanks the slot's name and stored password in grGeneral. FormClosing then writes the
''' slot's current name from grGeneral back into the parent's matching name box, so the parent shows
''' the outcome whether or not a delete happened.
''' </summary>
Public Class Digiv00903F
    ''' <summary>
    ''' Starts as a separately constructed DigiV00900F; until Instance replaces it, the
    ''' AdminNameFlag and TxtAdminName boxes read and written here belong to that separate form, not
    ''' to the one that opened this dialog.
    ''' </summary>
    Public DigiV00900F As New DigiV00900F

#Region "フォームクロースイベント"
    ''' <summary>
    ''' Runs whenever the form closes, including through the window's close box, and copies back
    ''' only the name, never the password. Example: with AdminNameFlag = 3, a successful delete has
    ''' left StrAdminName3 empty, so the parent's TxtAdminName3 is blanked; after a failed or
    ''' skipped delete it receives StrAdminName3 again, replacing whatever text that box held.
    ''' </summary>
    Private Sub Digiv00903F_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A flag outside 1 to 12 matches no Case, so the parent's name boxes are left untouched.
        Select Case DigiV00900F.AdminNameFlag
            Case 1
                ' The value comes from grGeneral rather than from this dialog's TxtAdminName, so
                ' any text edited in the dialog's own name box is not carried back to the parent.
                DigiV00900F.TxtAdminName1.Text = CLS99999.grGeneral.StrAdminName1
            Case 2
                DigiV00900F.TxtAdminName2.Text = CLS99999.grGeneral.StrAdminName2
            Case 3
                DigiV00900F.TxtAdminName3.Text = CLS99999.grGeneral.StrAdminName3
            Case 4
                DigiV00900F.TxtAdminName4.Text = CLS99999.grGeneral.StrAdminName4
            Case 5
                DigiV00900F.TxtAdminName5.Text = CLS99999.grGeneral.StrAdminName5
            Case 6
                DigiV00900F.TxtAdminName6.Text = CLS99999.grGeneral.StrAdminName6
            Case 7
                DigiV00900F.TxtAdminName7.Text = CLS99999.grGeneral.StrAdminName7
            Case 8
                DigiV00900F.TxtAdminName8.Text = CLS99999.grGeneral.StrAdminName8
            Case 9
                DigiV00900F.TxtAdminName9.Text = CLS99999.grGeneral.StrAdminName9
            Case 10
                DigiV00900F.TxtAdminName10.Text = CLS99999.grGeneral.StrAdminName10
            Case 11
                DigiV00900F.TxtAdminName11.Text = CLS99999.grGeneral.StrAdminName11
            Case 12
                DigiV00900F.TxtAdminName12.Text = CLS99999.grGeneral.StrAdminName12
        End Select
    End Sub
#End Region
#Region "フォームロードイベント"
    ''' <summary>
    ''' Fills the dialog from the parent form, so DigiV00900F must already point at the opener when
    ''' Load fires; Instance therefore has to be called before Show or ShowDialog.
    ''' </summary>
    Private Sub Digiv00903F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Passed to FncFormCtlMuteSet as its second argument; nothing in this method reads it
        ' afterwards.
        Dim strMsg As String = ""
        'フォームコントロールの背景設定
        CLS99999.FncFormCtlMuteSet(Me, strMsg)
        ' Each new Font reuses the control's current family name and size and changes only the
        ' style to bold, so the designer's sizes are kept.
        LblAdminName.Font = New Font(LblAdminName.Font.Name, LblAdminName.Font.Size, FontStyle.Bold)
        LblPass.Font = New Font(LblPass.Font.Name, LblPass.Font.Size, FontStyle.Bold)
        CmdDelete.Font = New Font(CmdDelete.Font.Name, CmdDelete.Font.Size, FontStyle.Bold)
        CmdEnd.Font = New Font(CmdEnd.Font.Name, CmdEnd.Font.Size, FontStyle.Bold)

        ' The name shown is taken from the parent's text box, not from grGeneral, so unsaved text
        ' in the parent's box appears here; a flag outside 1 to 12 leaves TxtAdminName with its
        ' designer text.
        Select Case DigiV00900F.AdminNameFlag
            Case 1
                TxtAdminName.Text = DigiV00900F.TxtAdminName1.Text
            Case 2
                TxtAdminName.Text = DigiV00900F.TxtAdminName2.Text
            Case 3
                TxtAdminName.Text = DigiV00900F.TxtAdminName3.Text
            Case 4
                TxtAdminName.Text = DigiV00900F.TxtAdminName4.Text
            Case 5
                TxtAdminName.Text = DigiV00900F.TxtAdminName5.Text
            Case 6
                TxtAdminName.Text = DigiV00900F.TxtAdminName6.Text
            Case 7
                TxtAdminName.Text = DigiV00900F.TxtAdminName7.Text
            Case 8
                TxtAdminName.Text = DigiV00900F.TxtAdminName8.Text
            Case 9
                TxtAdminName.Text = DigiV00900F.TxtAdminName9.Text
            Case 10
                TxtAdminName.Text = DigiV00900F.TxtAdminName10.Text
            Case 11
                TxtAdminName.Text = DigiV00900F.TxtAdminName11.Text
            Case 12
                TxtAdminName.Text = DigiV00900F.TxtAdminName12.Text
        End Select

        ' Re-enabled on every load because a successful delete disables the button, so each
        ' opening of the dialog starts ready for a delete attempt.
        CmdDelete.Enabled = True

    End Sub
#End Region
#Region "フォーカス挿入イベント"
    ''' <summary>
    ''' Shared by both text boxes; sender is typed Object, so Text, SelectAll, name and ImeMode are
    ''' resolved by late binding at run time, and any failure there is caught and logged below.
    ''' </summary>
    Private Sub Meisai_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPass.GotFocus, TxtAdminName.GotFocus
        Try
            ' Because of Trim, a box that is empty or holds only spaces gets no select-all.
            If sender.Text.Trim <> "" Then
                'テキスト選択中にする
                sender.SelectAll()
            End If
            ' The string comparison is exact, so this relies on the control's Name being exactly
            ' "TxtAdminName"; any other sender, here TxtPass, takes the Else branch.
            If sender.name = "TxtAdminName" Then
                ' The name box accepts input through the IME, while the Else branch switches it
                ' off for the password box so keystrokes arrive as direct keyboard input.
                sender.ImeMode = ImeMode.On
            Else
                sender.ImeMode = ImeMode.Off
            End If
        Catch ex As Exception
            'ログファイルの作成
            CLS99999.FncRebootErrMsg("DigiV00903F.Meisai_GotFocus", Err.Description, "")
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Deletes the slot chosen by AdminNameFlag only after the typed password passes a check; the
    ''' result lives in CLS99999.grGeneral and in this dialog's controls, and FormClosing later
    ''' pushes the name back to the parent.
    ''' </summary>
    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        ' Handed to FncReadErrMsg as its second argument together with message code "00011"; this
        ' handler does not read it again.
        Dim strMessage As String = ""
        ' Any exception inside the Select is logged through FncRebootErrMsg with Err.Description;
        ' assignments already made before the exception are not undone.
        Try
            ' Every Case from 1 to 12 follows one pattern on its own StrAdminPassN and
            ' StrAdminNameN pair; a flag outside that range does nothing and the button stays
            ' enabled.
            Select Case DigiV00900F.AdminNameFlag
                Case 1
                    ' A slot with no stored password can only be cleared by leaving the password
                    ' box empty, so such a slot is deleted without any password being typed.
                    If CLS99999.grGeneral.StrAdminPass1 = "" Then
                        ' The test is exact: a box containing just a space is not empty and is
                        ' rejected with the same message as a wrong password.
                        If TxtPass.Text = "" Then
                            ' StrAdminPass1 is already empty on this branch, so the real effect is
                            ' clearing the name; both fields are written so the two branches leave
                            ' the slot in the same state.
                            CLS99999.grGeneral.StrAdminPass1 = ""
                            CLS99999.grGeneral.StrAdminName1 = ""
                            ' Both text boxes are refreshed from the just-cleared grGeneral
                            ' fields, which empties them and shows the user that the slot is now
                            ' blank.
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName1
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass1
                            ' Disabled after success so the emptied slot cannot be deleted again
                            ' while this dialog stays open; Load turns it back on the next time
                            ' the dialog is loaded.
                            CmdDelete.Enabled = False
                        Else
                            ' Rejection path: message "00011" is fetched through FncReadErrMsg,
                            ' the typed password is wiped and focus returns to the password box
                            ' for a retry, while grGeneral and the name box stay as they were.
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    Else
                        ' The stored value is compared with what FncGetMd5Hash returns for the raw
                        ' typed text, without Trim, so grGeneral must hold the password in that
                        ' same hashed form. Example: if StrAdminPass1 holds the result for the
                        ' admin's password and the user types exactly that password, the strings
                        ' match and the slot is cleared; one extra trailing space yields a
                        ' different result and the Else branch runs.
                        If CLS99999.FncGetMd5Hash(TxtPass.Text) = CLS99999.grGeneral.StrAdminPass1 Then
                            ' Clearing the stored password as well as the name means a later
                            ' delete on this slot goes through the empty-password branch above.
                            CLS99999.grGeneral.StrAdminPass1 = ""
                            CLS99999.grGeneral.StrAdminName1 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName1
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass1
                            CmdDelete.Enabled = False
                        Else
                            ' A wrong password changes nothing in grGeneral, so on close the
                            ' parent's box receives StrAdminName1 again.
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    End If
                ' Same steps as Case 1 but on StrAdminPass2 and StrAdminName2; each later Case
                ' likewise uses the field pair whose suffix equals the flag value, so supporting
                ' another slot means adding a Case here, in Load and in FormClosing.
                Case 2
                    If CLS99999.grGeneral.StrAdminPass2 = "" Then
                        If TxtPass.Text = "" Then
                            CLS99999.grGeneral.StrAdminPass2 = ""
                            CLS99999.grGeneral.StrAdminName2 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName2
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass2
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    Else
                        If CLS99999.FncGetMd5Hash(TxtPass.Text) = CLS99999.grGeneral.StrAdminPass2 Then
                            CLS99999.grGeneral.StrAdminPass2 = ""
                            CLS99999.grGeneral.StrAdminName2 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName2
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass2
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    End If
                Case 3
                    If CLS99999.grGeneral.StrAdminPass3 = "" Then
                        If TxtPass.Text = "" Then
                            CLS99999.grGeneral.StrAdminPass3 = ""
                            CLS99999.grGeneral.StrAdminName3 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName3
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass3
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    Else
                        If CLS99999.FncGetMd5Hash(TxtPass.Text) = CLS99999.grGeneral.StrAdminPass3 Then
                            CLS99999.grGeneral.StrAdminPass3 = ""
                            CLS99999.grGeneral.StrAdminName3 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName3
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass3
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    End If
                Case 4
                    If CLS99999.grGeneral.StrAdminPass4 = "" Then
                        If TxtPass.Text = "" Then
                            CLS99999.grGeneral.StrAdminPass4 = ""
                            CLS99999.grGeneral.StrAdminName4 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName4
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass4
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    Else
                        If CLS99999.FncGetMd5Hash(TxtPass.Text) = CLS99999.grGeneral.StrAdminPass4 Then
                            CLS99999.grGeneral.StrAdminPass4 = ""
                            CLS99999.grGeneral.StrAdminName4 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName4
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass4
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    End If
                Case 5
                    If CLS99999.grGeneral.StrAdminPass5 = "" Then
                        If TxtPass.Text = "" Then
                            CLS99999.grGeneral.StrAdminPass5 = ""
                            CLS99999.grGeneral.StrAdminName5 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName5
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass5
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    Else
                        If CLS99999.FncGetMd5Hash(TxtPass.Text) = CLS99999.grGeneral.StrAdminPass5 Then
                            CLS99999.grGeneral.StrAdminPass5 = ""
                            CLS99999.grGeneral.StrAdminName5 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName5
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass5
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    End If
                Case 6
                    If CLS99999.grGeneral.StrAdminPass6 = "" Then
                        If TxtPass.Text = "" Then
                            CLS99999.grGeneral.StrAdminPass6 = ""
                            CLS99999.grGeneral.StrAdminName6 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName6
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass6
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    Else
                        If CLS99999.FncGetMd5Hash(TxtPass.Text) = CLS99999.grGeneral.StrAdminPass6 Then
                            CLS99999.grGeneral.StrAdminPass6 = ""
                            CLS99999.grGeneral.StrAdminName6 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName6
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass6
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    End If
                Case 7
                    If CLS99999.grGeneral.StrAdminPass7 = "" Then
                        If TxtPass.Text = "" Then
                            CLS99999.grGeneral.StrAdminPass7 = ""
                            CLS99999.grGeneral.StrAdminName7 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName7
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass7
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    Else
                        If CLS99999.FncGetMd5Hash(TxtPass.Text) = CLS99999.grGeneral.StrAdminPass7 Then
                            CLS99999.grGeneral.StrAdminPass7 = ""
                            CLS99999.grGeneral.StrAdminName7 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName7
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass7
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    End If
                Case 8
                    If CLS99999.grGeneral.StrAdminPass8 = "" Then
                        If TxtPass.Text = "" Then
                            CLS99999.grGeneral.StrAdminPass8 = ""
                            CLS99999.grGeneral.StrAdminName8 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName8
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass8
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    Else
                        If CLS99999.FncGetMd5Hash(TxtPass.Text) = CLS99999.grGeneral.StrAdminPass8 Then
                            CLS99999.grGeneral.StrAdminPass8 = ""
                            CLS99999.grGeneral.StrAdminName8 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName8
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass8
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    End If
                Case 9
                    If CLS99999.grGeneral.StrAdminPass9 = "" Then
                        If TxtPass.Text = "" Then
                            CLS99999.grGeneral.StrAdminPass9 = ""
                            CLS99999.grGeneral.StrAdminName9 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName9
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass9
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    Else
                        If CLS99999.FncGetMd5Hash(TxtPass.Text) = CLS99999.grGeneral.StrAdminPass9 Then
                            CLS99999.grGeneral.StrAdminPass9 = ""
                            CLS99999.grGeneral.StrAdminName9 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName9
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass9
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    End If
                Case 10
                    If CLS99999.grGeneral.StrAdminPass10 = "" Then
                        If TxtPass.Text = "" Then
                            CLS99999.grGeneral.StrAdminPass10 = ""
                            CLS99999.grGeneral.StrAdminName10 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName10
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass10
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    Else
                        If CLS99999.FncGetMd5Hash(TxtPass.Text) = CLS99999.grGeneral.StrAdminPass10 Then
                            CLS99999.grGeneral.StrAdminPass10 = ""
                            CLS99999.grGeneral.StrAdminName10 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName10
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass10
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    End If
                Case 11
                    If CLS99999.grGeneral.StrAdminPass11 = "" Then
                        If TxtPass.Text = "" Then
                            CLS99999.grGeneral.StrAdminPass11 = ""
                            CLS99999.grGeneral.StrAdminName11 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName11
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass11
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    Else
                        If CLS99999.FncGetMd5Hash(TxtPass.Text) = CLS99999.grGeneral.StrAdminPass11 Then
                            CLS99999.grGeneral.StrAdminPass11 = ""
                            CLS99999.grGeneral.StrAdminName11 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName11
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass11
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    End If
                ' Highest slot handled; AdminNameFlag values above 12 pass through the Select
                ' without any message or change.
                Case 12
                    If CLS99999.grGeneral.StrAdminPass12 = "" Then
                        If TxtPass.Text = "" Then
                            CLS99999.grGeneral.StrAdminPass12 = ""
                            CLS99999.grGeneral.StrAdminName12 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName12
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass12
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    Else
                        If CLS99999.FncGetMd5Hash(TxtPass.Text) = CLS99999.grGeneral.StrAdminPass12 Then
                            CLS99999.grGeneral.StrAdminPass12 = ""
                            CLS99999.grGeneral.StrAdminName12 = ""
                            TxtAdminName.Text = CLS99999.grGeneral.StrAdminName12
                            TxtPass.Text = CLS99999.grGeneral.StrAdminPass12
                            CmdDelete.Enabled = False
                        Else
                            Call CLS99999.FncReadErrMsg("00011", strMessage)
                            TxtPass.Text = ""
                            TxtPass.Focus()
                        End If
                    End If
            End Select
        Catch ex As Exception
            'ログファイルの作成
            CLS99999.FncRebootErrMsg("DigiV00903F.CmdDelete_Click", Err.Description, "")
        End Try
    End Sub

    ''' <summary>
    ''' Any exception from creating, closing or disposing the form in the Using block is reported to
    ''' FncRebootErrMsg under this method's name, like the other handlers here.
    ''' </summary>
    Private Sub CmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEnd.Click
        Try
            Using frm As New Digiv00903F
                'フォームを閉じる
                frm.Close()
            End Using
        Catch ex As Exception
            'ログファイルの作成
            CLS99999.FncRebootErrMsg("DigiV00903F.CmdEnd_Click", Err.Description, "")
        End Try
    End Sub

    ''' <summary>
    ''' Lets the opener pass in its own DigiV00900F so that Load reads, and FormClosing writes, that
    ''' form's flag and name boxes; it has to run before this dialog is shown, since Load reads the
    ''' field at once.
    ''' </summary>
    Public Sub Instance(ByVal frm As DigiV00900F)
        Try
            ' Only the reference is stored; the parent form stays with the caller, and this dialog
            ' just reads AdminNameFlag and reads and writes the parent's name boxes through it.
            DigiV00900F = frm
        Catch ex As Exception
            'ログファイルの作成
            CLS99999.FncRebootErrMsg("DigiV00903F.Instance", Err.Description, "")
        End Try
    End Sub
End Class

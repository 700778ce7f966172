''' <summary>
''' The daily report of the trip loaded into CLS99999.gdtBasic (row 0): the same lines that
''' CLS99999.fncStartNippo prints.
''' </summary>
Public Class DigiV00200F

    Private Sub DigiV00200F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strMsg As String = ""
        Try
            Call CLS99999.FncFormCtlMuteSet(Me, strMsg)
            LblNippo.Text = String.Join(vbCrLf, FncNippoLines())
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00200F.DigiV00200F_Load", Err.Description, "")
        End Try
    End Sub

    ''' <summary>
    ''' The report's lines: its title, then driver, car, start, end, read time, distance, top speed
    ''' and branch number, each after its label from the wording file.
    ''' </summary>
    Public Shared Function FncNippoLines() As String()
        Dim strMsg As String = ""
        Dim strTitle() As String = Nothing
        Call CLS99999.SubOtherMuteSet("DigiV00200F", 1, 9, strTitle, strMsg)
        With CLS99999.gdtBasic(0)
            Return New String() {strTitle(0), "", _
                strTitle(1) & .DriverName & " (" & .DriverCode.ToString("00000000") & ")", _
                strTitle(2) & .CarName & " (" & .CarCode.ToString("00000000") & ")", _
                strTitle(3) & .RecStart.ToString("yyyy/MM/dd HH:mm:ss"), _
                strTitle(4) & .RecEnd.ToString("yyyy/MM/dd HH:mm:ss"), _
                strTitle(5) & .ReadDate.ToString("yyyy/MM/dd HH:mm:ss"), _
                strTitle(6) & CLS99999.FncChangeKyori(.RecEndDistance - .RecStartDistance, 0) & " km", _
                strTitle(7) & .GeneralMaxSpeed.ToString & " km/h", _
                strTitle(8) & .SearchEdaNo.ToString("000")}
        End With
    End Function
End Class

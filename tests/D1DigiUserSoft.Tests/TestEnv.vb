' Test helpers: a fresh settings file and data folder for each test, and the answering of modal
' dialogs (message boxes and the program's own dialogs), so that no dialog can hang a run.

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class TestEnv
    Implements IDisposable

    ' Texts of the message boxes shown, in order.
    Protected ReadOnly Messages As New List(Of String)
    Protected ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "digitest_" & Guid.NewGuid.ToString("N"))
    Private ReadOnly answers As New Queue(Of DialogResult)
    Private ReadOnly handlers As New Dictionary(Of String, Queue(Of Action(Of Form)))
    Private WithEvents tmrDialog As New Timer With {.Interval = 100}
    Private intWaited As Integer

    Protected Sub New()
        Directory.CreateDirectory(Path.Combine(Root, "Data", "Public", "RecData"))
        Directory.CreateDirectory(Path.Combine(Root, "Reader"))
        Directory.CreateDirectory(Path.Combine(Root, "DigiFile"))
        WriteIni("CompanyName=テスト運輸", "BranchName=本社")
        tmrDialog.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrDialog.Dispose()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            f.Dispose()
        Next
        Directory.Delete(Root, True)
    End Sub

    ''' <summary>Writes the settings file with these [General] lines and reads it as a start does.</summary>
    Protected Sub WriteIni(ByVal ParamArray generalLines() As String)
        File.WriteAllLines(CLS99999.gcIniName, generalLines.Prepend("[General]").Concat({
            "[Setting]", "ExecMode=0", "SavePeriod=30", "[PathName]", "DataFolder=" & Root, "DigiFile=" & Path.Combine(Root, "DigiFile"),
            "[FileName]", "CrewMasterFile=Crew.txt", "CarMasterFile=Car.txt", "[DTSA]", "Reader=" & Path.Combine(Root, "Reader")}))
        Restart()
    End Sub

    ''' <summary>What Sub Main loads: the settings and the two masters.</summary>
    Protected Sub Restart()
        Dim strMsg As String = ""
        Assert.True(CLS99999.FncIniRead(strMsg), strMsg)
        Assert.True(CLS99999.FncTextToMasterDataTable(CLS99999.grFileName.StrCrewMasterFile, strMsg), strMsg)
        Assert.True(CLS99999.FncTextToMasterDataTable(CLS99999.grFileName.StrCarMasterFile, strMsg), strMsg)
    End Sub

    Protected Function IniValue(ByVal strKey As String) As String
        Return File.ReadAllLines(CLS99999.gcIniName).First(Function(l) l.StartsWith(strKey & "=")).Substring(strKey.Length + 1)
    End Function

    ''' <summary>Answers the next message boxes, in order; one with no answer left gets OK.</summary>
    Protected Sub Answer(ByVal ParamArray results() As DialogResult)
        For Each r As DialogResult In results
            answers.Enqueue(r)
        Next
    End Sub

    ''' <summary>Runs the action on the next modal dialog of that form's name.</summary>
    Protected Sub OnDialog(ByVal strForm As String, ByVal act As Action(Of Form))
        If Not handlers.ContainsKey(strForm) Then handlers(strForm) = New Queue(Of Action(Of Form))
        handlers(strForm).Enqueue(act)
    End Sub

    ' A dialog is known by its name, or by its type where it has none (the library's dialogs).
    Private Shared Function FormKey(ByVal frm As Form) As String
        Return If(frm.Name = "", frm.GetType.Name, frm.Name)
    End Function

    Private Sub tmrDialog_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrDialog.Tick
        Dim frm As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal And f.Visible)
        If frm Is Nothing Then
            intWaited = 0
        ElseIf frm.GetType.Name = "MessageBoxForm" Then
            Messages.Add(CStr(frm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)))
            frm.DialogResult = If(answers.Count > 0, answers.Dequeue, DialogResult.OK)
        ElseIf handlers.ContainsKey(FormKey(frm)) AndAlso handlers(FormKey(frm)).Count > 0 Then
            ' Run after this tick, so that the timer answers the message boxes the action opens.
            intWaited = -1000
            frm.BeginInvoke(New Action(Sub()
                                           Try
                                               handlers(FormKey(frm)).Dequeue()(frm)
                                           Catch ex As Exception
                                               ' A failed check in the dialog fails the test.
                                               Messages.Add(FormKey(frm) & ": " & ex.Message)
                                           End Try
                                           intWaited = 0
                                       End Sub))
        Else
            ' A dialog the test did not expect is closed after a few seconds and noted.
            intWaited += 1
            If intWaited > 50 Then
                Messages.Add("unexpected dialog " & FormKey(frm))
                frm.DialogResult = DialogResult.Cancel
                intWaited = 0
            End If
        End If
    End Sub

    ''' <summary>Lets the forms and the dialog timer run for a while.</summary>
    Protected Shared Sub Pump(Optional ByVal intMs As Integer = 300)
        Dim dtEnd As Date = Now.AddMilliseconds(intMs)
        Do While Now < dtEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>The main menu, signed in as the first administrator, whose password is empty.</summary>
    Protected Function ShownMenu() As DigiV00100F
        OnDialog("DigiV00103F", Sub(dlg) Click(dlg, "CmdOK"))
        Return Shown(New DigiV00100F)
    End Function

    ''' <summary>Pumps until the condition holds, for thirty seconds at the most.</summary>
    Protected Shared Sub WaitFor(ByVal cond As Func(Of Boolean))
        For i As Integer = 1 To 150
            If cond() Then Exit For
            Pump(200)
        Next
    End Sub

    Protected Shared Function Shown(Of T As Form)(ByVal frm As T) As T
        frm.Show()
        Pump()
        Return frm
    End Function

    Protected Shared Function Ctl(Of T As Control)(ByVal frm As Control, ByVal strName As String) As T
        Return CType(frm.Controls.Find(strName, True)(0), T)
    End Function

    Protected Shared Sub Click(ByVal frm As Control, ByVal strButton As String)
        Ctl(Of Button)(frm, strButton).PerformClick()
        ' Not once the click closed the form: the dialog's caller must go on before other dialogs.
        If frm.Visible Then Pump()
    End Sub

    Protected Shared Sub SetText(ByVal frm As Control, ByVal strBox As String, ByVal strText As String)
        Ctl(Of Control)(frm, strBox).Text = strText
    End Sub

    ''' <summary>The wording file's text of a message, as FncReadErrMsg shows it.</summary>
    Protected Shared Function MsgText(ByVal strId As String) As String
        Dim strLine As String = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DigiUserSoftMsg.ini")).First(Function(l) l.StartsWith(strId & "="))
        Return strLine.Split(New Char() {","c}, 3)(2).Replace("\n", vbCrLf)
    End Function

    ''' <summary>Puts a card with these trips into the reader: name, driver, car, car code, start, end, odometers (0.1 km), top speed (0.1 km/h).</summary>
    Protected Sub InsertCard(ByVal intDriver As Integer, ByVal ParamArray strTrips() As String)
        File.WriteAllLines(Path.Combine(Root, "Reader", "card.txt"), strTrips.Select(Function(t) "trip," & t).Prepend("driver," & intDriver))
    End Sub

    Protected Shared Function Trip(ByVal strName As String, ByVal intDriver As Integer, ByVal strCar As String, ByVal intCar As Integer, ByVal dtStart As Date, ByVal dtEnd As Date,
                                   ByVal intOdoS As Integer, ByVal intOdoE As Integer, ByVal intSpeed As Integer) As String
        Return String.Join(",", strName, intDriver, strCar, intCar, dtStart.ToString("yyyy/MM/dd HH:mm:ss"), dtEnd.ToString("yyyy/MM/dd HH:mm:ss"), intOdoS, intOdoE, intSpeed)
    End Function

    ''' <summary>The texts of a grid's data rows, a row a string with the columns joined by "|".</summary>
    Protected Shared Function GridRows(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid) As List(Of String)
        Dim lst As New List(Of String)
        For r As Integer = 1 To grid.Rows.Count - 1
            lst.Add(String.Join("|", Enumerable.Range(0, grid.Cols.Count).Select(Function(c) Convert.ToString(grid.GetData(r, c)))))
        Next
        Return lst
    End Function
End Class

' The crew and car registers: add, edit in the grid, delete, save, and the checks on adding.

Public Class RegisterTests
    Inherits TestEnv

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts with two administrators and
    ''' gIntKanriNo at 2, set directly instead of through a sign-in.
    ''' </summary>
    Public Sub New()
        WriteIni("CompanyName=テスト運輸", "AdminName1=佐藤", "AdminName2=田中")
        CLS99999.gIntKanriNo = 2
    End Sub

    ''' <summary>
    ''' Selects the cell first, then commits the text through the grid's editor, as typing would,
    ''' instead of writing the cell data. Pump lets the form react.
    ''' </summary>
    Private Shared Sub EditCell(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal intRow As Integer, ByVal intCol As Integer, ByVal strText As String)
        grid.Row = intRow
        grid.Col = intCol
        grid.BeginEdit(True)
        grid.Editor.Text = strText
        grid.FinishEditing()
        Pump()
    End Sub

    ''' <summary>
    ''' intAdmin is the admin combo's index: 1 gives the first administrator (佐藤 after the restart
    ''' below), and 0 gives a blank.
    ''' </summary>
    Private Shared Sub AddCrew(ByVal frm As DigiV00700F, ByVal strCode As String, ByVal strName As String, ByVal strKana As String, ByVal intAdmin As Integer)
        SetText(frm, "TxtCrewCode", strCode)
        SetText(frm, "TxtCrewName", strName)
        SetText(frm, "TxtCrewNameKana", strKana)
        frm.cmbAdmin.SelectedIndex = intAdmin
        SetText(frm, "TxtBelongName", "第一営業所")
        Click(frm, "CmdAdd")
    End Sub

    <Fact>
    Public Sub CrewAddedEditedDeletedAndSavedComeBackAfterARestart()
        Using frm As DigiV00700F = Shown(New DigiV00700F)
            ' Code 0012 is stored as 12 because leading zeros are dropped.
            AddCrew(frm, "0012", "山田太郎", "やまだたろう", 1)
            AddCrew(frm, "7", "鈴木花子", "すずきはなこ", 0)
            AddCrew(frm, "30", "消す人", "けすひと", 0)
            ' Row 2, column 1 is the second crew's name, since rows keep the order in which they
            ' were added.
            EditCell(frm.FlxCrew, 2, 1, "鈴木はな")
            frm.FlxCrew.Row = 3
            ' Queued before the click, because the delete question opens during it and the timer
            ' takes answers in order.
            Answer(DialogResult.Yes)
            Click(frm, "CmdDelete")
            Click(frm, "CmdSave")
            Assert.False(Ctl(Of Button)(frm, "CmdSave").Enabled)
        End Using
        ' The one message is the delete question, so adding and saving show none.
        Assert.Equal({MsgText("00006")}, Messages)
        ' Fields are tab-separated: code, name, kana, admin index, belonging, and a last field of
        ' 2, equal to the gIntKanriNo set in the constructor. Rows keep grid order, 12 before 7.
        Assert.Equal({"12" & vbTab & "山田太郎" & vbTab & "やまだたろう" & vbTab & "1" & vbTab & "第一営業所" & vbTab & "2",
                      "7" & vbTab & "鈴木はな" & vbTab & "すずきはなこ" & vbTab & "0" & vbTab & "第一営業所" & vbTab & "2"}, File.ReadAllLines(CLS99999.grFileName.StrCrewMasterFile))
        ' Reloads the masters from file as Main does, so the new form shows only what was saved.
        Restart()
        Using frm As DigiV00700F = Shown(New DigiV00700F)
            Assert.Equal({"12|山田太郎|やまだたろう|佐藤|第一営業所|2", "7|鈴木はな|すずきはなこ||第一営業所|2"}, GridRows(frm.FlxCrew))
            ' The admin column offers a blank, then the administrators from the settings file in
            ' slot order.
            Assert.Equal(" |佐藤|田中", frm.FlxCrew.Cols(3).ComboList)
        End Using
    End Sub

    <Fact>
    Public Sub CrewThatIsNotANumberZeroTakenOrTooLongIsRefused()
        Using frm As DigiV00700F = Shown(New DigiV00700F)
            AddCrew(frm, "12", "山田太郎", "やまだ", 0)
            ' These are refused in turn: not a number, negative, zero, and 012, which is the taken
            ' 12 once zeros are dropped.
            For Each strCode As String In {"1a", "-5", "0", "012"}
                AddCrew(frm, strCode, "別人", "べつ", 0)
            Next
            ' A free code with a 17-character name, refused for its length.
            AddCrew(frm, "13", New String("長"c, 17), "ながい", 0)
            ' A header row plus the one crew that was accepted.
            Assert.Equal(2, frm.FlxCrew.Rows.Count)
            Answer(DialogResult.No)
        End Using
        ' Only the first five messages are compared, one per refused add in order. 1a and -5 share
        ' 00018.
        Assert.Equal({MsgText("00018"), MsgText("00018"), MsgText("00023"), MsgText("00008"), MsgText("00012")}, Messages.Take(5))
    End Sub

    <Fact>
    Public Sub CrewRegisterAsksOnClosingWithUnsavedChanges()
        Using frm As DigiV00700F = Shown(New DigiV00700F)
            AddCrew(frm, "5", "山田太郎", "やまだ", 0)
            ' Cancel on the close question keeps the form open.
            Answer(DialogResult.Cancel)
            frm.Close()
            Assert.True(frm.Visible)
            ' Yes with a master file that cannot be written keeps the form open with the edits
            Directory.CreateDirectory(CLS99999.grFileName.StrCrewMasterFile)
            ' Yes tries to save, and after the failure the form stays open with its rows.
            Answer(DialogResult.Yes)
            frm.Close()
            Assert.True(frm.Visible)
            Directory.Delete(CLS99999.grFileName.StrCrewMasterFile)
            Answer(DialogResult.Yes)
            frm.Close()
        End Using
        ' Each close asks 00001 first. The failed save's error comes third and only begins with
        ' the 99999 text, so StartsWith is used.
        Assert.Equal({MsgText("00001"), MsgText("00001")}, Messages.Take(2))
        Assert.StartsWith(MsgText("99999"), Messages(2))
        Assert.Equal({MsgText("00001")}, Messages.Skip(3))
        ' The row survived the failed save and was written on the last close.
        Assert.Equal({"5" & vbTab & "山田太郎" & vbTab & "やまだ" & vbTab & "0" & vbTab & "第一営業所" & vbTab & "2"}, File.ReadAllLines(CLS99999.grFileName.StrCrewMasterFile))
    End Sub

    Private Shared Sub AddCar(ByVal frm As DigiV00800F, ByVal strNo As String, ByVal strName As String)
        SetText(frm, "TxtCarID", strNo)
        SetText(frm, "TxtCarName", strName)
        Click(frm, "CmdAdd")
    End Sub

    <Fact>
    Public Sub CarsAddedEditedDeletedAndSavedComeBackAfterARestart()
        Using frm As DigiV00800F = Shown(New DigiV00800F)
            ' Cars 10, 9 and 100 are added, then row 1 (10) is renamed and row 3 (100) is deleted.
            AddCar(frm, "10", "品川500あ1234")
            AddCar(frm, "9", "品川500い5678")
            AddCar(frm, "100", "消す車")
            EditCell(frm.FlxCar, 1, 1, "横浜300う1111")
            frm.FlxCar.Row = 3
            Answer(DialogResult.Yes)
            Click(frm, "CmdDelete")
            Click(frm, "CmdSave")
        End Using
        ' The file keeps grid order, 10 before 9.
        Assert.Equal({"10" & vbTab & "横浜300う1111", "9" & vbTab & "品川500い5678"}, File.ReadAllLines(CLS99999.grFileName.StrCarMasterFile))
        Restart()
        Using frm As DigiV00800F = Shown(New DigiV00800F)
            ' After the reload the cars are sorted by number, 9 before 10, though as text 10 would
            ' come first. The crews in the earlier test stay in file order.
            Assert.Equal({"9|品川500い5678", "10|横浜300う1111"}, GridRows(frm.FlxCar))
            ' A freshly loaded register has nothing to save.
            Assert.False(Ctl(Of Button)(frm, "CmdSave").Enabled)
        End Using
        Assert.Equal({MsgText("00006")}, Messages)
    End Sub

    <Fact>
    Public Sub CarNumberThatIsNotANumberOrTakenIsRefused()
        Using frm As DigiV00800F = Shown(New DigiV00800F)
            AddCar(frm, "10", "品川500あ1234")
            AddCar(frm, "x1", "別の車")
            ' 0010 is the taken 10 once zeros are dropped, so it gets 00008, like 012 in the crew
            ' test.
            AddCar(frm, "0010", "別の車")
            Assert.Equal(2, frm.FlxCar.Rows.Count)
            Answer(DialogResult.No)
        End Using
        Assert.Equal({MsgText("00018"), MsgText("00008")}, Messages.Take(2))
    End Sub
End Class

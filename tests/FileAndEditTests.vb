<Collection("main form")>
Public Class FileAndEditTests
    Private ReadOnly main As MainForm
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "rqx-tests")

    Public Sub New(fixture As MainForm)
        main = fixture
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
    End Sub

    <Fact>
    Public Sub ChoosingAModelFillsItsDefaults()
        Assert.Empty(main.ChooseModel(6))
        Assert.Equal("RQX-411", ModelName)
        Assert.Equal("30", main.Form.rtbResetTime.Text)
        Assert.True(main.Form.mfileSave.Enabled)
        Assert.True(main.Form.mEdit_Frequency.Enabled)
    End Sub

    <Fact>
    Public Sub SaveThenOpenKeepsTheEditedFields()
        Dim file = Path.Combine(folder, "saved.rdf")
        main.ChooseModel(6)
        main.Run(Sub()
                     main.Form.rtbCustID.Text = "GATE 7"
                     main.Form.rtbResetTime.Text = "45"
                     main.Form.chkTxInhibit.Checked = True
                     main.Form.mfileSave.PerformClick()
                 End Sub, MainForm.FileChoice(file))
        Assert.True(IO.File.Exists(file))
        main.ChooseModel(0)
        Assert.Equal("", main.Form.rtbCustID.Text)
        Dim messages = main.Run(Sub() main.Form.mfileOpen.PerformClick(), MainForm.FileChoice(file))
        Assert.Empty(messages)
        Assert.Equal("RQX-411", ModelName)
        Assert.Equal("GATE 7", main.Form.rtbCustID.Text)
        Assert.Equal("45", main.Form.rtbResetTime.Text)
        Assert.True(main.Form.chkTxInhibit.Checked)
    End Sub

    <Fact>
    Public Sub OpenRefusesAFileThatIsNoSettingsFileAndCancelSaysNothing()
        Dim file = Path.Combine(folder, "notes.rdf")
        IO.File.WriteAllText(file, "shopping list")
        main.ChooseModel(6)
        Dim messages = main.Run(Sub() main.Form.mfileOpen.PerformClick(), MainForm.FileChoice(file))
        Assert.Equal({"Invalid Data File: This doesn't appear to be a valid Radio data file...Please try again.",
                      "File System Error: Error reading data file..."}, messages)
        Assert.Empty(main.Run(Sub() main.Form.mfileOpen.PerformClick(), MainForm.FileChoice(Nothing)))
        Assert.Empty(main.Run(Sub() main.Form.mfileSave.PerformClick(), MainForm.FileChoice(Nothing)))
    End Sub

    <Fact>
    Public Sub AutoReadOnProgramStartTogglesAndWritesTheIniFile()
        Dim ini = Path.Combine(CStr(AppPath).Replace("\", "/"), "rcps.ini")
        If IO.File.Exists(ini) Then IO.File.Delete(ini)
        Dim before = main.Form.AutoRead.Checked
        main.Run(Sub() main.Form.AutoRead.PerformClick())
        Assert.NotEqual(before, main.Form.AutoRead.Checked)
        Assert.Contains(ModelName, Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(ini)))
    End Sub

    <Fact>
    Public Sub OpenFileSaveAsConvertsASettingsFile()
        Dim source = Path.Combine(folder, "old.rdf"), target = Path.Combine(folder, "new.rdf")
        main.ChooseModel(6)
        main.Run(Sub()
                     main.Form.rtbCustID.Text = "OLD FILE"
                     main.Form.mfileSave.PerformClick()
                 End Sub, MainForm.FileChoice(source))
        main.ChooseModel(0)
        Dim answers As New Queue(Of Action(Of Form))({MainForm.FileChoice(source), MainForm.FileChoice(target)})
        Dim messages = main.Run(Sub() main.Form.GetType().GetMethod("OpenFileSaveAsToolStripMenuItem_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.Form, {main.Form.OpenFileSaveAsToolStripMenuItem, EventArgs.Empty}),
                                Sub(f) answers.Dequeue()(f))
        Assert.Empty(messages)
        Assert.Equal(IO.File.ReadAllBytes(source).Skip(60).Take(200), IO.File.ReadAllBytes(target).Skip(60).Take(200))
        Assert.Equal("OLD FILE", main.Form.rtbCustID.Text)
    End Sub
End Class

''' <summary>
''' Tests the Reset_BBG window against its own settings folder. The constructor points
''' XDG_CONFIG_HOME at a new temporary folder and writes velretia.bbg there, so each test starts
''' with that file present. The tests check the path shown and that reset deletes only after OK.
''' </summary>
Public Class ResetBBGTests
    Private ReadOnly settings As String = NewFolder()
    Private ReadOnly settingsFile As String

    Public Sub New()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", settings)
        settingsFile = IO.Path.Combine(settings, "velretia.bbg")
        IO.File.WriteAllText(settingsFile, "bbgversion_1.0.0")
    End Sub

    <Fact>
    Public Sub StartShowsTheSettingsFilePath()
        Dim window As New Reset_BBG.Form1()
        window.Show()
        Assert.Equal(settings & "\velretia.bbg", window.LabelPath.Text)
        window.Close()
    End Sub

    <Fact>
    Public Sub ResetAsksAndDeletesOnlyOnOK()
        Dim window As New Reset_BBG.Form1()
        window.Show()

        Dim asked = Answering(DialogResult.Cancel, AddressOf window.ButtonReset.PerformClick)
        Assert.Equal({"Radera inställningarna?"}, asked)
        Assert.True(IO.File.Exists(settingsFile))

        asked = Answering(DialogResult.OK, AddressOf window.ButtonReset.PerformClick)
        ' OK brings a second dialog after the question.
        Assert.Equal(2, asked.Count)
        Assert.False(IO.File.Exists(settingsFile))
        window.Close()
    End Sub
End Class

Imports System.IO

' The forms and the settings they store are shared, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class OptionsTests
    Implements IDisposable

    ''' <summary>
    ''' The file the tests read to check what Options wrote, under the user's ApplicationData
    ''' folder.
    ''' </summary>
    Private ReadOnly OptionsPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "TormeMex.opt")

    ''' <summary>
    ''' Deleting the file here as well as after each test means every test starts without an options
    ''' file. File.Delete does not throw when the file is absent.
    ''' </summary>
    Public Sub New()
        Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(OptionsPath)
    End Sub

    ''' <summary>
    ''' Show raises Load, so the returned form's controls already hold the loaded options.
    ''' </summary>
    Private Shared Function Shown() As frmOptions
        Dim opts As New frmOptions
        opts.Show()
        Return opts
    End Function

    <Fact>
    Public Sub OkSavesTheSettingsAndANewDialogShowsThem()
        Using opts As frmOptions = Shown()
            opts.chkMouseMoved.Checked = False
            opts.nudChangeInterval.Value = 25
            opts.btnOK.PerformClick()
        End Using
        ' Only MouseMoved and the interval were changed. KeyPressed must still come back checked
        ' from the saved file, and the interval must come back as 25.
        Assert.Contains("<MouseMoved>false</MouseMoved>", File.ReadAllText(OptionsPath))
        Using opts As frmOptions = Shown()
            Assert.False(opts.chkMouseMoved.Checked)
            Assert.True(opts.chkKeyPressed.Checked)
            Assert.Equal(25D, opts.nudChangeInterval.Value)
        End Using
    End Sub

    <Fact>
    Public Sub CancelLeavesTheFileUnchanged()
        Using opts As frmOptions = Shown()
            opts.chkKeyPressed.Checked = False
            opts.btnCancel.PerformClick()
        End Using
        ' With no file at the start, neither loading nor Cancel may create one.
        Assert.False(File.Exists(OptionsPath))
    End Sub

    <Theory>
    <InlineData("<Other/>")>
    <InlineData("<Options><KeyPressed>false</KeyPr")>
    Public Sub AnUnreadableFileIsRewrittenWithTheDefaults(ByVal content As String)
        ' A wrong root element and truncated XML must both count as unreadable. Loading then falls
        ' back to the defaults and writes them to the file, even before any OK is pressed.
        File.WriteAllText(OptionsPath, content)
        Using opts As frmOptions = Shown()
            Assert.True(opts.chkKeyPressed.Checked)
            Assert.Equal(10D, opts.nudChangeInterval.Value)
        End Using
        Assert.Contains("<ChangeInterval>10</ChangeInterval>", File.ReadAllText(OptionsPath))
    End Sub
End Class

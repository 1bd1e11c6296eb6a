Partial Public Class PanelTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so Dispose closes this form and the Processor
    ''' client after every test.
    ''' </summary>
    Private Form As Form1

    Private Shared Function Shows(picture As PictureBox, image As Bitmap) As Boolean
        ' Compares only the top-left pixel, so the GaugeFaces(0) check relies on mph and sp2
        ' differing there.
        Return DirectCast(picture.Image, Bitmap).GetPixel(0, 0) = image.GetPixel(0, 0)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing Then Form.Dispose()
        Processor.Close()
    End Sub

    <Fact>
    Public Sub StartShowsTheMainWindowWithSettingsAndImages()
        ' Set before the form is built, so the bindings load these values into the boxes.
        My.Settings.Switch2 = "Gripper"
        My.Settings.Gauge3 = "Battery"
        Dim app As New My.MyApplication
        ' Calls the protected OnCreateMainForm to build the main form the way the application does
        ' at start, then reads the protected MainForm.
        GetType(WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Form = DirectCast(GetType(WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app), Form1)
        Form.Show()
        Assert.True(app.SaveMySettingsOnExit)
        Assert.Equal("Gripper", Form.SwitchNames(1).Text)
        Assert.Equal("Battery", Form.GaugeNames(2).Text)
        Assert.True(Shows(Form.Switches(0), My.Resources.siskswL))
        Assert.True(Shows(Form.Indicators(5), My.Resources.off))
        Assert.True(Shows(Form.GaugeFaces(3), My.Resources.sp2))
        Assert.False(Shows(Form.GaugeFaces(0), My.Resources.sp2))
        Assert.NotNull(Form.Icon)
    End Sub

    <Fact>
    Public Sub NameTypedIntoABoxSurvivesSaveAndReload()
        ' Ticks make the name differ each run, so a value saved by an earlier run cannot pass the
        ' test.
        Dim name = "Left arm " & Date.Now.Ticks
        Form = New Form1
        Form.Show()
        Form.SwitchNames(0).Text = name
        Assert.Equal(name, My.Settings.Switch1)
        ' Saving, overwriting and then reloading shows the value came back from stored settings,
        ' not from memory.
        My.Settings.Save()
        My.Settings.Switch1 = "changed"
        My.Settings.Reload()
        Assert.Equal(name, My.Settings.Switch1)
    End Sub
End Class

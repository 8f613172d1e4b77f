''' <summary>
''' Each job of Form1, driven through its own buttons and boxes against the DLL's stand-in, with
''' DELCOM_DEVICES naming the attached devices.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly Window As New Form1
    ' How many message boxes the jobs opened; the timer closes them so the run goes on.
    Private Boxes As Integer
    ''' <summary>
    ''' Message boxes from the jobs are modal, so a click waits until the box closes; this timer
    ''' keeps ticking inside that modal loop and closes each box about every 50 ms.
    ''' </summary>
    Private WithEvents BoxCloser As New Timer With {.Interval = 50}

    Public Sub New()
        ' Set before Show so that both serials are in place from the start; Open expects the first
        ' one, A1234.
        Environment.SetEnvironmentVariable("DELCOM_DEVICES", "A1234,B5678")
        Window.Show()
        BoxCloser.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        BoxCloser.Dispose()
        Window.Dispose()
    End Sub

    Private Sub CloseBoxes(ByVal sender As Object, ByVal e As EventArgs) Handles BoxCloser.Tick
        ' ToList takes a copy because closing a form changes Application.OpenForms during the
        ' loop.
        For Each Box As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' Every open form other than the window counts as one message box.
            If Box IsNot Window Then
                Boxes += 1
                Box.Close()
            End If
        Next
    End Sub

    Private Function Find(ByVal Name As String) As Control
        ' True searches nested controls too; index 0 throws if no control has that name.
        Return Window.Controls.Find(Name, True)(0)
    End Function

    Private Sub Click(ByVal Name As String)
        CType(Find(Name), Button).PerformClick()
    End Sub

    Private Sub SetPorts(ByVal Port0 As String, ByVal Port1 As String)
        Find("TextBoxPort0").Text = Port0
        Find("TextBoxPort1").Text = Port1
    End Sub

    Private Sub AssertPorts(ByVal Port0 As String, ByVal Port1 As String)
        Assert.Equal({Port0, Port1}, {Find("TextBoxPort0").Text, Find("TextBoxPort1").Text})
    End Sub

    <Fact>
    Public Sub StartShowsTheDllVersion()
        Assert.StartsWith("Delcom DLL Found. Version: 0.5 ", Find("Label1").Text)
    End Sub

    <Fact>
    Public Sub OpenShowsTheFirstAttachedDevice()
        Click("Button_Open")
        Assert.Equal("Device Found: A1234", Find("Label2").Text)

        ' With the variable cleared, no device is attached, so the second Open reports none.
        Environment.SetEnvironmentVariable("DELCOM_DEVICES", Nothing)
        Click("Button_Open")
        Assert.Equal("Delcom USB Device Not Found!", Find("Label2").Text)
    End Sub

    <Fact>
    Public Sub ReadGivesBackWhatWasWritten()
        Click("Button_Open")
        SetPorts("12", "34")
        Click("Button_Write")
        ' Zeroing the boxes shows that Read refilled them rather than leaving the old text.
        SetPorts("0", "0")
        Click("Button_Read")
        AssertPorts("12", "34")
    End Sub

    <Fact>
    Public Sub ReadAfterCloseLeavesTheBoxes()
        Click("Button_Open")
        Click("Button_Close")
        Assert.Equal("Device Closed", Find("Label2").Text)

        SetPorts("7", "8")
        Click("Button_Read")
        AssertPorts("7", "8")
        ' The read after close raised exactly one box and left the typed values.
        Assert.Equal(1, Boxes)
    End Sub

    <Fact>
    Public Sub WriteWithAnOverflowWritesNeitherPort()
        Click("Button_Open")
        SetPorts("12", "34")
        Click("Button_Write")
        ' 256 does not fit in a Byte, so neither port is written and Read still gives 12 and 34.
        SetPorts("56", "256")
        Click("Button_Write")
        Assert.Equal(1, Boxes)

        Click("Button_Read")
        AssertPorts("12", "34")
    End Sub

    <Fact>
    Public Sub QuitClosesTheForm()
        Click("Button_Open")
        Click("Button_Quit")
        Assert.True(Window.IsDisposed)
    End Sub
End Class

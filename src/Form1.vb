''' <summary>
''' A Windows form that drives a Delcom USB I/O device through the Delcom library and shows the
''' results in labels and text boxes. On load it reports the library's version and date. Opening
''' finds the first device by serial number and stores its handle in a shared field, which the
''' close, quit and form-closing handlers release. Reading and writing both need that handle to be
''' nonzero first, so the device must be opened before either.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Device handle shared by all handlers. Zero means no device is open, and read and write
    ''' refuse to run while it is zero.
    ''' </summary>
    Dim DeviceHandle As Integer

    Private Sub Button_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Open.Click
        ' Buffer with capacity 512 that the library fills with the serial number it finds.
        Dim SerialNumber As New Text.StringBuilder("", 512)
        Try

            '//** DelcomGetNthDevice is used to retrieve a valid serial number
            '//** of an installed Delcom USB device on the system. Once a valid
            '//** serial number is retrieved then open the device.
            Dim FoundDevice As Integer = DelcomGetNthDevice(0, 0, SerialNumber)
            ' A nonzero result is taken to mean a device was found and its serial number was
            ' written into the buffer.
            If (FoundDevice <> 0) Then
                Label2.Text = "Device Found: " + SerialNumber.ToString
                '//** Close the device opened before, so its handle is not lost
                If (DeviceHandle <> 0) Then Call DelcomCloseDevice(DeviceHandle)
                ' Opens the device by the serial number just found and keeps the new handle.
                DeviceHandle = DelcomOpenDevice(SerialNumber, 0)
            Else
                Label2.Text = "Delcom USB Device Not Found!"
            End If

        Catch ex As Exception
            Label2.Text = " Device Not Found. " + ex.Message
        End Try
    End Sub

    Private Sub Button_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Close.Click
        Call DelcomCloseDevice(DeviceHandle)
        '//** Clear this handle
        DeviceHandle = 0
        Label2.Text = "Device Closed"
    End Sub

    Private Sub Button_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Quit.Click
        Call DelcomCloseDevice(DeviceHandle)
        '//** Clear this handle, so closing the form does not close it again
        DeviceHandle = 0
        Me.Close()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '//** Get DLL Version
            Dim DLL_VERSION As Double, DLL_DATE As New Text.StringBuilder("", 256)
            DLL_VERSION = DelcomGetDLLVersion()
            Call DelcomGetDLLDate(DLL_DATE)
            ' If the library cannot be loaded, the calls above throw, and the catch reports it as
            ' not found.
            Label1.Text = "Delcom DLL Found. Version: " + DLL_VERSION.ToString + " " + DLL_DATE.ToString

        Catch ex As Exception
            Label1.Text = "Delcom DLL NOT FOUND!"
            Label2.Text = ex.Message
        End Try
    End Sub

    Private Sub Form1_Close(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs on every form close, including after Quit, when the handle has already been set to
        ' zero.
        Call DelcomCloseDevice(DeviceHandle)
    End Sub

    Private Sub Button_Read_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Read.Click
        Try
            If (DeviceHandle = 0) Then
                MsgBox("Open device first!")
                Exit Sub
            End If

            Dim Data0 As Byte, Data1 As Byte
            Call DelcomReadPorts(DeviceHandle, Data0, Data1)
            ' Both ports are shown in decimal, so the same text can be written back unchanged with
            ' Write.
            TextBoxPort0.Text = Data0.ToString : TextBoxPort1.Text = Data1.ToString

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button_Write_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Write.Click
        Try
            If (DeviceHandle = 0) Then
                MsgBox("Open device first!")
                Exit Sub
            End If

            ' CByte accepts only text for a whole number from 0 to 255. For example, "300" throws,
            ' the message box shows the error, and nothing is written.
            Dim Port0 As Byte = CByte(TextBoxPort0.Text)
            Dim Port1 As Byte = CByte(TextBoxPort1.Text)
            Call DelcomWritePorts(DeviceHandle, Port0, Port1)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class

' Stand-in for AForge.Controls.Joystick (AForge.NET): the devices and their state come from the text file
' named by QUADCP_JOYSTICKS, one line a device: name;axes;buttons;x;y;z;r;u;v;pressed (pressed like 1+3).
Imports System.Globalization
Imports System.IO

Namespace AForge.Controls

    Public Class Joystick

        <Flags>
        Public Enum Buttons
            Button1 = 1 : Button2 = 1 << 1 : Button3 = 1 << 2 : Button4 = 1 << 3
            Button5 = 1 << 4 : Button6 = 1 << 5 : Button7 = 1 << 6 : Button8 = 1 << 7
            Button9 = 1 << 8 : Button10 = 1 << 9 : Button11 = 1 << 10 : Button12 = 1 << 11
            Button13 = 1 << 12 : Button14 = 1 << 13 : Button15 = 1 << 14 : Button16 = 1 << 15
            Button17 = 1 << 16 : Button18 = 1 << 17 : Button19 = 1 << 18 : Button20 = 1 << 19
            Button21 = 1 << 20 : Button22 = 1 << 21 : Button23 = 1 << 22 : Button24 = 1 << 23
            Button25 = 1 << 24 : Button26 = 1 << 25 : Button27 = 1 << 26 : Button28 = 1 << 27
            Button29 = 1 << 28 : Button30 = 1 << 29 : Button31 = 1 << 30 : Button32 = 1 << 31
        End Enum

        Public Class DeviceInfo
            Public ReadOnly ID As Integer
            Public ReadOnly Name As String
            Public ReadOnly Axes As Integer
            Public ReadOnly Buttons As Integer

            Friend Sub New(id As Integer, f As String())
                Me.ID = id : Name = f(0) : Axes = CInt(f(1)) : Buttons = CInt(f(2))
            End Sub
        End Class

        Public Class Status
            Public XAxis, YAxis, ZAxis, RAxis, UAxis, VAxis As Single
            Public Buttons As Joystick.Buttons
        End Class

        Private _info As DeviceInfo

        ''' <summary>The device chosen by Init.</summary>
        Public ReadOnly Property Info As DeviceInfo
            Get
                Return _info
            End Get
        End Property

        ''' <summary>The fields of each line of the file, or Nothing for a blank line; none without the file.</summary>
        Private Shared Function ReadDevices() As List(Of String())
            Dim path = Environment.GetEnvironmentVariable("QUADCP_JOYSTICKS")
            If String.IsNullOrEmpty(path) OrElse Not File.Exists(path) Then Return New List(Of String())
            Return File.ReadAllLines(path).Select(Function(l) If(l.Trim() = "", Nothing, l.Split(";"c))).ToList()
        End Function

        ''' <summary>The fields of the device whose line is id; throws when that line is gone.</summary>
        Private Shared Function Device(id As Integer) As String()
            Dim all = ReadDevices()
            If id < 0 OrElse id >= all.Count OrElse all(id) Is Nothing Then Throw New IOException("Joystick " & id & " is not connected.")
            Return all(id)
        End Function

        Public Shared Function GetAvailableDevices() As List(Of DeviceInfo)
            Dim all = ReadDevices()
            ' A device's ID is the index of its line, so a blank line drops no ID: with lines A,
            ' blank, B, the devices are 0 and 2. AForge takes its IDs from the system's joystick
            ' driver instead.
            Return Enumerable.Range(0, all.Count).Where(Function(i) all(i) IsNot Nothing).Select(Function(i) New DeviceInfo(i, all(i))).ToList()
        End Function

        Public Sub Init(id As Integer)
            _info = New DeviceInfo(id, Device(id))
        End Sub

        Public Function GetCurrentStatus() As Status
            If _info Is Nothing Then Throw New InvalidOperationException("No joystick chosen.")
            ' Each poll reads the file again, so editing the file while the program runs changes
            ' what the next status reports. AForge reads the live state from the driver.
            Dim f = Device(_info.ID)
            Dim a = Function(i As Integer) Single.Parse(f(3 + i), CultureInfo.InvariantCulture)
            Dim s As New Status With {.XAxis = a(0), .YAxis = a(1), .ZAxis = a(2), .RAxis = a(3), .UAxis = a(4), .VAxis = a(5)}
            For Each n In f(9).Split({"+"c}, StringSplitOptions.RemoveEmptyEntries)
                s.Buttons = s.Buttons Or CType(1 << (CInt(n) - 1), Buttons)
            Next
            Return s
        End Function
    End Class

End Namespace

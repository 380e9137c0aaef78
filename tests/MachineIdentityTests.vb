Imports System.Management

Public Class MachineIdentityTests
    Implements IDisposable

    Private ReadOnly repository As String = IO.Path.GetTempFileName()
    Private ReadOnly form As New MainForm2

    Public Sub New()
        ' Names differ in case between the two adapters, and the board class appears twice, so
        ' queries must match without regard to case and choose among several instances.
        IO.File.WriteAllLines(repository, {
            "[Win32_NetworkAdapterConfiguration]", "IPEnabled=False", "MacAddress=11:22:33:44:55:66",
            "[win32_networkadapterconfiguration]", "ipenabled=True", "MacAddress=AA:BB:CC:DD:EE:FF",
            "[Win32_BaseBoard]", "SerialNumber=FIRST",
            "[Win32_BaseBoard]", "SerialNumber=LAST",
            "[Win32_LogicalDisk]", "DeviceID=C:", "VolumeSerialNumber=1A2B3C4D"})
        Environment.SetEnvironmentVariable("WMI_REPOSITORY", repository)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        IO.File.Delete(repository)
    End Sub

    <Fact>
    Public Sub GetMacAddressTakesFirstIpEnabledAdapterWithoutColons()
        ' Only the second adapter is IP-enabled, so its address is expected, with the colons
        ' removed.
        Assert.Equal("AABBCCDDEEFF", form.GetMacAddress())
    End Sub

    <Fact>
    Public Sub GetWmiValueGivesLastBoardSerial()
        ' Two boards exist, and the later serial is the one expected.
        Assert.Equal("LAST", form.GetWmiValue())
    End Sub

    <Fact>
    Public Sub GetWmiObjectValueFindsDefaultDriveOrThrows()
        Assert.Equal("1A2B3C4D", form.GetWmiObjectValue())
        ' No disk matches "Z", so the lookup's ManagementException reaches the caller.
        Assert.Throws(Of ManagementException)(Function() form.GetWmiObjectValue("Z"))
    End Sub

    <Fact>
    Public Sub ReadBiosSerialThrows()
        ' Only adapter, board and disk classes exist in this repository, so a query for any other
        ' class throws.
        Assert.Throws(Of ManagementException)(Function() form.ReadBiosSerial())
    End Sub
End Class

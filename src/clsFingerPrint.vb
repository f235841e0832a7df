Imports System.Management

''' <summary>
''' Builds a short machine identifier from the hardware chosen with the Use* switches: the values
''' are read through WMI, joined and hashed, and the first ReturnLength upper-case hex characters
''' are returned. A value that can't be read counts as empty, so the result stays the same on every
''' call on one machine.
''' </summary>
Public Class clsFingerPrint
    Public Property UseCpuID As Boolean
    Public Property UseBiosID As Boolean
    Public Property UseBaseID As Boolean
    Public Property UseDiskID As Boolean
    Public Property UseVideoID As Boolean
    Public Property UseMacID As Boolean
    Public Property ReturnLength As Integer = 8

    Public Function Value() As String
        Dim Ids As String = ""
        If UseCpuID Then Ids &= "CPU>>" & Identifier("Win32_Processor", "UniqueId", "ProcessorId", "Name", "Manufacturer")
        If UseBiosID Then Ids &= "BIOS>>" & Identifier("Win32_BIOS", "Manufacturer", "SMBIOSBIOSVersion", "IdentificationCode", "SerialNumber", "ReleaseDate", "Version")
        If UseBaseID Then Ids &= "BASE>>" & Identifier("Win32_BaseBoard", "Model", "Manufacturer", "Name", "SerialNumber")
        If UseDiskID Then Ids &= "DISK>>" & Identifier("Win32_DiskDrive", "Model", "Manufacturer", "Signature", "TotalHeads")
        If UseVideoID Then Ids &= "VIDEO>>" & Identifier("Win32_VideoController", "DriverVersion", "Name")
        If UseMacID Then Ids &= "MAC>>" & MacAddress()

        Dim Hash As Byte() = System.Security.Cryptography.MD5.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(Ids))
        Dim Hex As String = BitConverter.ToString(Hash).Replace("-", "").ToUpper
        Return Strings.Left(Hex, Math.Max(0, ReturnLength))
    End Function

    ''' <summary>The first instance's values of the given WMI class properties, or "".</summary>
    Private Function Identifier(ByVal WmiClass As String, ByVal ParamArray Properties() As String) As String
        Dim Result As String = ""
        Try
            For Each mo As ManagementObject In New ManagementClass(WmiClass).GetInstances()
                For Each Prop As String In Properties
                    Try
                        Result &= CStr(mo(Prop) & "")
                    Catch
                    End Try
                Next
                Exit For
            Next
        Catch
            Result = ""
        End Try
        Return Result
    End Function

    Private Function MacAddress() As String
        Try
            For Each Nic As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
                If Nic.NetworkInterfaceType <> System.Net.NetworkInformation.NetworkInterfaceType.Loopback Then Return Nic.GetPhysicalAddress().ToString
            Next
        Catch
        End Try
        Return ""
    End Function
End Class

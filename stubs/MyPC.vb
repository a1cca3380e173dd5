' Stand-in for the maker's library mjLib: this PC's hardware identifiers, with only the members
' that AMS calls.
Imports System.IO
Imports System.Net.NetworkInformation

Namespace mjLib

    Public Class MyPC
        ''' <summary>
        ''' The first adapter's MAC address as 12 hex digits, or "" when there is none.
        ''' </summary>
        Public Function GetMacAddress() As String
            Dim sList As String = GetMacAddressList()
            If sList = "" Then Return ""
            Return sList.Split(","c)(0)
        End Function

        ''' <summary>
        ''' The MAC addresses of all adapters that have one, comma-separated.
        ''' </summary>
        Public Function GetMacAddressList() As String
            Dim macs As New List(Of String)
            For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                Dim sMac As String = nic.GetPhysicalAddress().ToString()
                If sMac.Length = 12 AndAlso sMac <> "000000000000" AndAlso Not macs.Contains(sMac) Then macs.Add(sMac)
            Next
            Return String.Join(",", macs)
        End Function

        Public Function IsExistMacAddress(ByVal sMac As String) As Boolean
            Return Array.IndexOf(GetMacAddressList().Split(","c), sMac) >= 0
        End Function

        ''' <summary>
        ''' 8 hex digits for the drive ("" is the system drive). On Linux a plain stand-in: the
        ''' first 8 digits of /etc/machine-id.
        ''' </summary>
        Public Function GetDriveSerialNumber(ByVal sDrive As String) As String
            If File.Exists("/etc/machine-id") Then
                Return File.ReadAllText("/etc/machine-id").Trim().PadRight(8, "0"c).Substring(0, 8).ToUpper()
            End If
            Return "00000000"
        End Function
    End Class

End Namespace

' Returns a hard-disk serial number for the drive holding the Windows folder, falling back to the
' computer name. It queries WMI to map each logical drive letter to the DeviceID of the physical
' disk it sits on, looks up the system drive in that map, then scans Win32_PhysicalMedia for the
' entry whose Tag equals that DeviceID. Any exception, including a blank serial, ends in the
' machine-name fallback.
Imports System.Management

Namespace Global.NorreLio.QuataRoController
Public Class clHDDInfo

    Public Function GetSerialOrName() As String


        Dim sSerial As String = ""

        Try


            ' Keeps the drive letter and colon, e.g. "C:\Windows" gives "C:", which is the key
            ' format Win32_LogicalDisk uses for DeviceID.
            Dim sDriveRoot As String = System.Environment.GetEnvironmentVariable("windir").Substring(0, 2)


            Dim colPhysicalttributes As ManagementObjectCollection



            Dim dcMap As New Dictionary(Of String, String)


            For Each mo As ManagementObject In New ManagementObjectSearcher("select DeviceID, MediaType,InterfaceType from Win32_DiskDrive").Get


                ' Walks each disk to its partitions and then to their logical disks, so each drive
                ' letter maps to the physical disk DeviceID it lives on.
                Dim queryCollectionPartition As ManagementObjectCollection = New ManagementObjectSearcher(String.Format("associators of {{Win32_DiskDrive.DeviceID='{0}'}} where AssocClass = Win32_DiskDriveToDiskPartition", mo("DeviceID"))).Get
                For Each moPartition As ManagementObject In queryCollectionPartition
                    If (Not moPartition Is Nothing) Then
                        Dim queryCollectionLogicdisk As ManagementObjectCollection = New ManagementObjectSearcher(String.Format("associators of {{Win32_DiskPartition.DeviceID='{0}'}} where AssocClass= Win32_LogicalDiskToPartition", moPartition("DeviceID"))).Get

                        For Each moLogicdisk As ManagementObject In queryCollectionLogicdisk
                            If (Not moLogicdisk Is Nothing) Then

                                Dim moDeviceID As ManagementObjectCollection.ManagementObjectEnumerator = New ManagementObjectSearcher(String.Format("select DeviceID from Win32_LogicalDisk where Name='{0}'", moLogicdisk("Name"))).Get.GetEnumerator

                                moDeviceID.MoveNext()
                                Dim moLogicalDisk As ManagementObject = CType(moDeviceID.Current, ManagementObject)
                                ' Add throws on a repeated drive letter, and the Catch turns that
                                ' into the machine-name result.
                                dcMap.Add(CStr(moLogicalDisk("DeviceID")), CStr(mo("DeviceID")))

                            End If
                        Next
                    End If
                Next
            Next


            Dim sDeviceID As String = String.Empty

            ' On a miss sDeviceID becomes Nothing, and the Trim below then throws if any media
            ' rows exist, ending in the fallback.
            dcMap.TryGetValue(sDriveRoot, sDeviceID)

            Dim query As ManagementObjectSearcher         'Query the WMI
            query = New ManagementObjectSearcher("SELECT * FROM Win32_PhysicalMedia")


            colPhysicalttributes = query.Get
            For Each oPhysicalChip As ManagementObject In colPhysicalttributes
                ' Tag holds a physical disk path such as \\.\PHYSICALDRIVE0, the same form as
                ' Win32_DiskDrive DeviceID, and the first non-blank serial wins.
                If Convert.ToString(oPhysicalChip("Tag")).Trim = sDeviceID.Trim Then


                    If Not oPhysicalChip("SerialNumber") Is Nothing Then

                        sSerial = oPhysicalChip("SerialNumber").ToString.Trim

                        If Len(sSerial) > 0 Then

                            Exit For

                        End If

                    End If

                End If
            Next


            If Len(sSerial) = 0 Then Throw New System.Exception("Hardware Code is blank")


        Catch ex As System.Exception

            sSerial = System.Environment.MachineName


        End Try

        Return sSerial


    End Function

End Class
End Namespace

' Tracks one network interface, chosen by its OS-reported name, and reports whether it still
' exists and whether it is operationally up. Each check re-reads the whole interface list from the
' OS and matches by name, so no interface object is kept between calls. Set networkToMonitor
' before checking; a name that matches nothing makes both checks return False. getAllNetworkNames
' supplies the names a caller can choose from.
Imports System
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports Microsoft.VisualBasic.DateAndTime


Public Class networkLayer
    Private _networkToMonitor As String = ""
    Public Property networkToMonitor() As String
        Get
            Return _networkToMonitor
        End Get
        Set(ByVal value As String)
            _networkToMonitor = value
        End Set
    End Property
    Private _networkInterfaceToCheck As System.Net.NetworkInformation.NetworkInterface
    
    'It checks if the selected interface still exists in the network list
    Public Function exists() As Boolean
        Dim cSelectedInterface As NetworkInterface = getNetworkByName(_networkToMonitor)
        If cSelectedInterface Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function
    
    'It checks if the selected interface is up
    Public Function isUp() As Boolean
        Dim cSelectedInterface As NetworkInterface = getNetworkByName(_networkToMonitor)
        If cSelectedInterface Is Nothing Then
            Return False
        Else
            ' Any status other than Up, such as Down, Dormant, Testing or Unknown, counts as not
            ' up.
            Return cSelectedInterface.OperationalStatus = OperationalStatus.Up
        End If
    End Function
    
    'It returns the list of all interfaces registered in the OS.
    Public Function getAllNetworkNames() As String()
        Dim NetworkList As NetworkInterface() = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        Try
            ' The array is sized to the interface count; with zero interfaces the upper bound is
            ' -1, so the result is empty and the loop never runs.
            Dim allNames As String() = new String(NetworkList.Count-1) {}
            For i As Integer = 0 To NetworkList.Count-1 
                allNames(i) = NetworkList(i).Name
            Next
            Return allNames
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
        
    End Function
    
    'It returns the interface object given the interface name as string
    Private Function getNetworkByName(ByVal name As String) As NetworkInterface
        Dim NetworkList As NetworkInterface() = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        
        Try
            For Each interf As NetworkInterface In NetworkList
                ' The first interface whose name matches is returned, even if later ones share the
                ' name.
                If interf.Name = name Then
                    Return interf
                End If
            Next
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
        Return Nothing
    End Function
    
End Class

' Stand-in for DotRas, the library that dials through Windows' remote access service.
' There is no remote access service, PPPoE device or access server here: this small
' replacement reads the phonebook, refuses an empty user name or password as the access
' server does, and keeps the connections it makes in memory until they are hung up.
Imports System.ComponentModel
Imports System.IO
Imports System.Net

Namespace DotRas

    Public Enum RasPhoneBookType
        AllUsers
    End Enum

    Public Enum RasConnectionState
        Connected
        Disconnected
    End Enum

    Public Class RasPhoneBook
        ' The all-users phonebook, its folder and file name joined as Form1 joins them.
        Public Shared Function GetPhoneBookPath(ByVal phoneBookType As RasPhoneBookType) As String
            Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\Microsoft\Network\Connections\Pbk\rasphone.pbk"
        End Function
    End Class

    Public Class RasConnectionStatus
        Public Property ConnectionState As RasConnectionState
    End Class

    Public Class RasConnection
        Private Shared ReadOnly active As New List(Of RasConnection)

        Friend Shared Sub Add(ByVal connection As RasConnection)
            active.Add(connection)
        End Sub

        ' A snapshot, so that a caller may hang up while it walks them.
        Public Shared Function GetActiveConnections() As RasConnection()
            Return active.ToArray()
        End Function

        Public Function GetConnectionStatus() As RasConnectionStatus
            Return New RasConnectionStatus With {.ConnectionState = If(active.Contains(Me), RasConnectionState.Connected, RasConnectionState.Disconnected)}
        End Function

        Public Sub HangUp()
            active.Remove(Me)
        End Sub
    End Class

    Public Class RasDialer
        Inherits Component

        Public Property EntryName As String
        Public Property PhoneBookPath As String
        Public Property Credentials As NetworkCredential

        ' Dial is synchronous here: there is never a pending dial to cancel.
        Public Sub DialAsyncCancel()
        End Sub

        Public Sub Dial()
            If Array.IndexOf(File.ReadAllLines(PhoneBookPath), "[" + EntryName + "]") < 0 Then
                Throw New InvalidOperationException("The phonebook holds no entry named " + EntryName + ".")
            End If
            If String.IsNullOrEmpty(Credentials.UserName) OrElse String.IsNullOrEmpty(Credentials.Password) Then
                Throw New UnauthorizedAccessException("The access server refused the user name or password (authentication failed).")
            End If
            RasConnection.Add(New RasConnection())
        End Sub
    End Class

End Namespace

' Stand-in for Windows' WMI service manager, which Mono lacks (its System.Management throws
' NotImplementedException and GetObject has no "winmgmts:" moniker). Builds of alphacfgwiz32 off
' Windows reference it instead of System.Management. Its service table is Mono's registry, as on
' Windows: HKLM\SYSTEM\CurrentControlSet\Services\<name>, value Start (2 Auto, 3 Manual,
' 4 Disabled); the running state is the stand-in's own value State (Running or Stopped) beside it.
Imports Microsoft.Win32

Namespace System.Management

    Friend Module service_table
        Public Const services_key As String = "SYSTEM\CurrentControlSet\Services\"
    End Module

    Public Class ManagementException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class ManagementPath
        Public ReadOnly Path As String

        Public Sub New(ByVal path As String)
            Me.Path = path
        End Sub
    End Class

    ''' <summary>
    ''' One Win32_Service, named by a path such as Win32_Service.Name='Spooler'. The same object
    ''' answers the late-bound calls on the services that ExecQuery returns.
    ''' </summary>
    Public Class ManagementObject
        Private ReadOnly name As String

        Public Sub New(ByVal path As ManagementPath)
            name = path.Path.Split("'"c)(1)
        End Sub

        ''' <summary>
        ''' Reads one value of the service's key; Nothing when the value is absent.
        ''' </summary>
        Private Function read_value(ByVal value_name As String) As Object
            Using key As RegistryKey = service_key()
                Return key.GetValue(value_name)
            End Using
        End Function

        ''' <summary>
        ''' Writes one value of the service's key and flushes it, so that every process sees the
        ''' change at once, as it sees that of a Windows service.
        ''' </summary>
        Private Sub write_value(ByVal value_name As String, ByVal value As Object)
            Using key As RegistryKey = service_key()
                key.SetValue(value_name, value)
                key.Flush()
            End Using
        End Sub

        Private Function service_key() As RegistryKey
            service_key = Registry.LocalMachine.OpenSubKey(services_key & name, True)
            If service_key Is Nothing Then Throw New ManagementException("Not found: Win32_Service " & name)
        End Function

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return CallByName(Me, propertyName, CallType.Get)
            End Get
        End Property

        Public Function InvokeMethod(ByVal methodName As String, ByVal args As Object()) As Object
            Return CallByName(Me, methodName, CallType.Method, args)
        End Function

        Public ReadOnly Property StartMode() As String
            Get
                Select Case CInt(If(read_value("Start"), 3))
                    Case 0 : Return "Boot"
                    Case 1 : Return "System"
                    Case 2 : Return "Auto"
                    Case 3 : Return "Manual"
                    Case Else : Return "Disabled"
                End Select
            End Get
        End Property

        Public ReadOnly Property State() As String
            Get
                Return CStr(If(read_value("State"), "Stopped"))
            End Get
        End Property

        ''' <summary>
        ''' Returns 0 when done and 21 (invalid parameter) for a mode other than Automatic, Manual
        ''' or Disabled, as Win32_Service does.
        ''' </summary>
        Public Function ChangeStartMode(ByVal mode As String) As Integer
            Dim start As Integer = Array.IndexOf(New String() {"Automatic", "Manual", "Disabled"}, mode)
            If start < 0 Then Return 21
            write_value("Start", start + 2)
            Return 0
        End Function

        Public Function StartService() As Integer
            write_value("State", "Running")
            Return 0
        End Function

        Public Function StopService() As Integer
            write_value("State", "Stopped")
            Return 0
        End Function
    End Class

    ''' <summary>
    ''' What GetObject("winmgmts:...") gives: the services of this machine.
    ''' </summary>
    Public Class SWbemServices
        ''' <summary>
        ''' Answers "Select * from Win32_Service where Name = 'x'" with the service x, or with nothing
        ''' when there is no such service.
        ''' </summary>
        Public Function ExecQuery(ByVal query As String) As Object
            Dim found As New Collections.Generic.List(Of ManagementObject)
            Dim name As String = query.Split("'"c)(1)
            Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(services_key & name)
                If key IsNot Nothing Then
                    found.Add(New ManagementObject(New ManagementPath("Win32_Service.Name='" & name & "'")))
                End If
            End Using
            Return found
        End Function
    End Class

End Namespace

''' <summary>
''' Being in the global namespace, this GetObject wins over Microsoft.VisualBasic's for unqualified
''' calls. It serves "winmgmts:" paths and hands every other one on to Microsoft.VisualBasic.
''' </summary>
Public Module wmi_moniker
    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        If PathName IsNot Nothing AndAlso PathName.StartsWith("winmgmts:", StringComparison.OrdinalIgnoreCase) Then
            Return New System.Management.SWbemServices()
        End If
        Return Interaction.GetObject(PathName, [Class])
    End Function
End Module

Imports Microsoft.Win32

Module modProcess

    ''' <summary>
    ''' Ensures both registry levels used below exist under HKLM\Software, creating only the missing
    ''' ones and closing every opened handle.
    ''' </summary>
    Private Sub createRegistryKey()
        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Cyrirel Securities")

        If IsNothing(key) = True Then
            Registry.LocalMachine.CreateSubKey("Software\Cyrirel Securities").Close()
        Else
            key.Close()
        End If

        key = Registry.LocalMachine.OpenSubKey("Software\Cyrirel Securities\FATS.NET")
        If IsNothing(key) = True Then
            Registry.LocalMachine.CreateSubKey("Software\Cyrirel Securities\FATS.NET").Close()
        Else
            key.Close()
        End If
    End Sub

    ''' <summary>
    ''' Stores a process ID under the given value name, creating the keys first. Any registry
    ''' exception, such as one caused by lacking write access to HKLM, goes to the caller.
    ''' </summary>
    Public Sub writeProcessIDToRegistry(ByVal key As String, ByVal id As Integer)
        Call createRegistryKey()

        Dim regKey As RegistryKey
        regKey = Registry.LocalMachine.OpenSubKey("Software\Cyrirel Securities\FATS.NET", True)
        regKey.SetValue(key, id)
        regKey.Close()
    End Sub

    ''' <summary>
    ''' A missing value gives CInt(Nothing), which is 0. A missing key leaves regKey as Nothing, and
    ''' GetValue then throws to the caller.
    ''' </summary>
    Public Function getProcessIDFromRegistry(ByVal key As String) As Integer
        Dim regKey As RegistryKey
        Dim id As Integer

        regKey = Registry.LocalMachine.OpenSubKey("Software\Cyrirel Securities\FATS.NET", False)
        id = CInt(regKey.GetValue(key))
        regKey.Close()

        Return id
    End Function

    ''' <summary>
    ''' Collects every running process that matches any given name, except the current process. Any
    ''' exception discards partial results and returns an empty collection.
    ''' </summary>
    Public Function getProcessList(ByVal processName() As String) As Collection
        Dim processes As Collection = New Collection
        Dim result As Collection = New Collection
        Dim currentProcess As Process = Process.GetCurrentProcess()

        Try
            Dim procs() As Process
            For i As Integer = 0 To processName.Length - 1
                procs = Process.GetProcessesByName(processName(i))
                If procs.Length > 0 Then
                    For j As Integer = 0 To procs.Length - 1
                        If procs(j).Id <> currentProcess.Id Then processes.Add(procs(j))
                    Next
                End If
            Next
            result = processes
        Catch ex As Exception
            result = New Collection
        End Try

        Return result
    End Function

End Module

Option Strict On
Option Explicit On

Imports System.Net
Imports System.IO

Module modUpdate
#Region "isUpdateRequired"
    ''' <summary>
    ''' Returns True only when the server's launcher version is strictly newer than the local
    ''' Launcher.exe, comparing major, minor, build and private parts in that order. It also fills
    ''' the shared file arrays that downloadFiles and runFiles read, so it must run before them.
    ''' </summary>
    Public Function isUpdateRequired() As Boolean

        Dim noOfFiles As Integer
        Dim strServerVersion As String
        Dim i As Integer
        Try
            Dim fvi As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.StartupPath & "\Launcher.exe")

            ' The reply is split on "~:~". Element 0 is a dotted four-part version, and the
            ' elements after it come in pairs of download URL and expected byte size.
            Dim currentDate As String = modGlobal.SATSws.GetLatestInfo("LAUNCHER")
            Dim currentDateArr() As String = Split(currentDate, "~:~")
            strServerVersion = currentDateArr(0)
            Dim fileVersionArr() As String = Split(strServerVersion, ".")

            ' Gives the upper bound of the arrays, not their count. For example, a reply of 7
            ' elements gives (7 - 1) / 2 - 1 = 2, so each array holds 3 entries.
            noOfFiles = CInt((currentDateArr.Length - 1) / 2 - 1)
            ReDim filesDownloadPath(noOfFiles)
            ReDim filesSizeFromServer(noOfFiles)
            ReDim filesSize(noOfFiles)
            ReDim filesName(noOfFiles)

            For i = 0 To filesDownloadPath.Length - 1
                ' Entry i takes its URL from element 2i + 1 and its size from element 2i + 2. With
                ' i = 1, those are elements 3 and 4.
                filesDownloadPath(i) = currentDateArr(2 * i + 1)
                filesSizeFromServer(i) = CLng(currentDateArr(2 * i + 2))
                ' The local name is the text after the last "/". If the URL has no slash,
                ' LastIndexOf returns -1 and the whole string is kept.
                filesName(i) = filesDownloadPath(i).Substring(filesDownloadPath(i).LastIndexOf("/") + 1)
            Next

            isUpdateRequired = False
            ' Assigning the function name sets the return value, so Exit Function returns True at
            ' the first part where the server is ahead. Equal parts fall through to the next part,
            ' and a lower part leaves False.
            If CInt(fileVersionArr(0)) > fvi.FileMajorPart Then isUpdateRequired = True : Exit Function
            If CInt(fileVersionArr(0)) = fvi.FileMajorPart Then
                If CInt(fileVersionArr(1)) > fvi.FileMinorPart Then isUpdateRequired = True : Exit Function
                If CInt(fileVersionArr(1)) = fvi.FileMinorPart Then
                    If CInt(fileVersionArr(2)) > fvi.FileBuildPart Then isUpdateRequired = True : Exit Function
                    If CInt(fileVersionArr(2)) = fvi.FileBuildPart Then
                        If CInt(fileVersionArr(3)) > fvi.FilePrivatePart Then isUpdateRequired = True : Exit Function
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any failure, such as a malformed version or an unreachable service, is reported as
            ' "no update needed".
            isUpdateRequired = False
        End Try
    End Function
#End Region

#Region "downloadFiles"
    ''' <summary>
    ''' Downloads every listed file into a name.update file, and swaps them into place only if all
    ''' of them pass the size check. If any fails, it discards every .update file, so originals are
    ''' never partly replaced.
    ''' </summary>
    Public Function downloadFiles() As Boolean

        Dim st As FileInfo
        Dim k As Integer
        Dim totalLength As Integer
        Dim writer As BinaryWriter = Nothing
        Dim value As Integer
        Dim request As HttpWebRequest
        Dim response As HttpWebResponse = Nothing
        Dim reader As BinaryReader = Nothing


        Try
            Dim readSize As Integer
            Dim buffer As Byte()
            buffer = New Byte(1025) {}
            downloadFiles = True
            For k = 0 To filesDownloadPath.Length - 1
                request = CType(WebRequest.Create(filesDownloadPath(k)), HttpWebRequest)
                response = CType(request.GetResponse, HttpWebResponse)
                ' ContentLength is -1 when the server does not send a length, so that value is not
                ' caught by the zero check below.
                totalLength = CInt(response.ContentLength)
                filesSize(k) = totalLength
                ' A zero length marks the whole batch as failed, but the loop still downloads the
                ' remaining files.
                If totalLength = 0 Then
                    MessageBox.Show("Error in connecting! No file exists in server!")
                    downloadFiles = False
                End If

                readSize = 1024
                ' The path is relative, so files land in the current working directory and not
                ' necessarily next to the executable.
                writer = New BinaryWriter(New FileStream(filesName(k) & ".update", FileMode.Create, FileAccess.Write, FileShare.None))
                reader = New BinaryReader(response.GetResponseStream)
                value = reader.Read(buffer, 0, readSize)

                While value > 0
                    writer.Write(buffer, 0, value)
                    writer.Flush()
                    value = reader.Read(buffer, 0, readSize)
                End While

                writer.Flush()
                writer.Close()
                ' Setting these to Nothing after closing stops the Finally block from closing them
                ' a second time. That block then only acts when an exception leaves a stream open.
                writer = Nothing

                reader.Close()
                reader = Nothing

                response.Close()
                response = Nothing

                Dim fiNew As New FileInfo(filesName(k) & ".update")

                ' A file passes if its length matches either the HTTP ContentLength or the size
                ' listed by the server.
                If Not fiNew.Length = filesSize(k) Then
                    If Not fiNew.Length = filesSizeFromServer(k) Then
                        downloadFiles = False
                    End If
                End If
            Next

            If downloadFiles = True Then
                For i As Integer = 0 To filesName.Length - 1
                    If File.Exists(filesName(i) & ".update") Then
                        If File.Exists(filesName(i)) Then
                            ' The existing file is deleted first because File.Move fails when the
                            ' target already exists.
                            File.Delete(filesName(i))
                        End If
                        st = New FileInfo(filesName(i) & ".update")
                        File.Move(filesName(i) & ".update", filesName(i))
                    End If
                Next
            Else
                For i As Integer = 0 To filesName.Length - 1
                    If File.Exists(filesName(i) & ".update") Then
                        File.Delete(filesName(i) & ".update")
                    End If
                Next
            End If

        Catch ex As Exception
            writeError(ex.ToString, False)
            downloadFiles = False
        Finally
            If writer IsNot Nothing Then writer.Close()
            If reader IsNot Nothing Then reader.Close()
            If response IsNot Nothing Then response.Close()
        End Try

    End Function
#End Region

#Region "runfiles"
    ''' <summary>
    ''' Runs each downloaded .bat file hidden, one at a time, and waits up to 100 seconds for each.
    ''' An exception stops the remaining files and is logged.
    ''' </summary>
    Public Sub runFiles()
        Dim i As Integer

        Try
            For i = 0 To filesName.Length - 1
                If filesName(i).EndsWith(".bat") Then
                    Dim myStartInfo As ProcessStartInfo = New ProcessStartInfo(filesName(i))
                    Dim newProcess As Process

                    myStartInfo.RedirectStandardOutput = True
                    myStartInfo.WindowStyle = ProcessWindowStyle.Hidden
                    ' Output redirection requires UseShellExecute to be False.
                    myStartInfo.UseShellExecute = False

                    newProcess = Process.Start(myStartInfo)
                    ' Reading output asynchronously keeps the redirected pipe drained, so the
                    ' batch cannot block on a full buffer while WaitForExit waits.
                    newProcess.BeginOutputReadLine()
                    newProcess.WaitForExit(100000)
                End If
            Next
        Catch ex As Exception
            writeError(ex.ToString, False)
        End Try
    End Sub
#End Region

End Module

' Loads seven WAV files from the application's startup folder into byte arrays when constructed,
' and plays any of them from memory through the Windows PlaySound function. The constructor reads
' each file in BLOCK_SIZE chunks, then pins every array with a GCHandle so that it stays at a
' fixed address. Each Play method passes one array to PlaySound with the asynchronous flag, so the
' method returns before the sound ends.
Imports System.IO
Imports System.Runtime.InteropServices

Public Class clsSound
    ''' <summary>
    ''' Each name starts with a backslash because it is appended to Application.StartupPath, which
    ''' has no trailing separator.
    ''' </summary>
    Public Const SOUND_COMPLETE_DONE As String = "\done.wav"
    Public Const SOUND_PARTIAL_DONE As String = "\partialDone.wav"
    Public Const SOUND_MARKET_CHANGE As String = "\marketChange.wav"
    Public Const SOUND_APPROVE As String = "\approve.wav"
    Public Const SOUND_ALERT As String = "\alert.wav"
    Public Const SOUND_STOP_LIMIT As String = "\stopLimit.wav"
    Public Const SOUND_DING As String = "\ding.wav"
    ''' <summary>
    ''' Chunk size for each ReadBytes call while a file loads.
    ''' </summary>
    Public Const BLOCK_SIZE As Integer = 4096
    ''' <summary>
    ''' One array per file, in the same order as pinHandles; this object keeps each one referenced
    ''' so that PlaySound can go on reading it.
    ''' </summary>
    Public wavDone(), wavPDone(), wavMChange(), wavApprove(), wavAlert(), wavSLimit(), wavDing() As Byte
    ''' <summary>
    ''' An upper bound of 6 gives seven handles, indices 0 to 6, one for each array.
    ''' </summary>
    Private pinHandles(6) As GCHandle

    ''' <summary>
    ''' The Byte array is passed as a pointer to its data, and with SND_MEMORY PlaySound reads it as
    ''' an in-memory WAV image rather than as a name.
    ''' </summary>
    Declare Auto Function PlaySound Lib "winmm.dll" (ByVal name() As Byte, ByVal hmod As IntPtr, ByVal flags As Integer) As Integer

    Public Sub New()
        ' The preallocated size is not kept, because ReadBytes returns a new array sized to the
        ' bytes actually read.
        Dim tmpBuf(4096) As Byte
        ' One starting element makes the first copy land at index 0 and overwrite this
        ' placeholder.
        ReDim wavDone(0)
        ' OpenOrCreate creates a missing file empty, which leaves the buffer at one zero byte
        ' instead of throwing. The stream opens with read access only, so existing files load
        ' from a read-only folder.
        Dim fStream As New FileStream(Application.StartupPath + SOUND_COMPLETE_DONE, FileMode.OpenOrCreate, FileAccess.Read)
        Dim binReader As New BinaryReader(fStream)
        tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Dim i As Integer
        ' ReadBytes returns an empty array at end of stream, which ends the loop. For a 3000-byte
        ' file the first pass sets i to 0, resizes the array to 3000 elements and copies the chunk
        ' over the placeholder, so the array matches the file.
        Do While tmpBuf.Length > 0
            i = wavDone.Length - 1
            ReDim Preserve wavDone(wavDone.Length + tmpBuf.Length - 1)
            Array.Copy(tmpBuf, 0, wavDone, i, tmpBuf.Length)
            tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Loop
        binReader.Close()
        fStream.Close()

        ' The same fStream, binReader, tmpBuf and i are reused by each following block, which
        ' repeats this load for the next file.
        ReDim wavPDone(0)
        fStream = New FileStream(Application.StartupPath + SOUND_PARTIAL_DONE, FileMode.OpenOrCreate, FileAccess.Read)
        binReader = New BinaryReader(fStream)
        tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Do While tmpBuf.Length > 0
            i = wavPDone.Length - 1
            ReDim Preserve wavPDone(wavPDone.Length + tmpBuf.Length - 1)
            Array.Copy(tmpBuf, 0, wavPDone, i, tmpBuf.Length)
            tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Loop
        binReader.Close()
        fStream.Close()

        ReDim wavMChange(0)
        fStream = New FileStream(Application.StartupPath + SOUND_MARKET_CHANGE, FileMode.OpenOrCreate, FileAccess.Read)
        binReader = New BinaryReader(fStream)
        tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Do While tmpBuf.Length > 0
            i = wavMChange.Length - 1
            ReDim Preserve wavMChange(wavMChange.Length + tmpBuf.Length - 1)
            Array.Copy(tmpBuf, 0, wavMChange, i, tmpBuf.Length)
            tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Loop
        binReader.Close()
        fStream.Close()

        ReDim wavApprove(0)
        fStream = New FileStream(Application.StartupPath + SOUND_APPROVE, FileMode.OpenOrCreate, FileAccess.Read)
        binReader = New BinaryReader(fStream)
        tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Do While tmpBuf.Length > 0
            i = wavApprove.Length - 1
            ReDim Preserve wavApprove(wavApprove.Length + tmpBuf.Length - 1)
            Array.Copy(tmpBuf, 0, wavApprove, i, tmpBuf.Length)
            tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Loop
        binReader.Close()
        fStream.Close()

        ReDim wavAlert(0)
        fStream = New FileStream(Application.StartupPath + SOUND_ALERT, FileMode.OpenOrCreate, FileAccess.Read)
        binReader = New BinaryReader(fStream)
        tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Do While tmpBuf.Length > 0
            i = wavAlert.Length - 1
            ReDim Preserve wavAlert(wavAlert.Length + tmpBuf.Length - 1)
            Array.Copy(tmpBuf, 0, wavAlert, i, tmpBuf.Length)
            tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Loop
        binReader.Close()
        fStream.Close()

        ReDim wavSLimit(0)
        fStream = New FileStream(Application.StartupPath + SOUND_STOP_LIMIT, FileMode.OpenOrCreate, FileAccess.Read)
        binReader = New BinaryReader(fStream)
        tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Do While tmpBuf.Length > 0
            i = wavSLimit.Length - 1
            ReDim Preserve wavSLimit(wavSLimit.Length + tmpBuf.Length - 1)
            Array.Copy(tmpBuf, 0, wavSLimit, i, tmpBuf.Length)
            tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Loop
        binReader.Close()
        fStream.Close()

        ReDim wavDing(0)
        fStream = New FileStream(Application.StartupPath + SOUND_DING, FileMode.OpenOrCreate, FileAccess.Read)
        binReader = New BinaryReader(fStream)
        tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Do While tmpBuf.Length > 0
            i = wavDing.Length - 1
            ReDim Preserve wavDing(wavDing.Length + tmpBuf.Length - 1)
            Array.Copy(tmpBuf, 0, wavDing, i, tmpBuf.Length)
            tmpBuf = binReader.ReadBytes(BLOCK_SIZE)
        Loop
        binReader.Close()
        fStream.Close()

        ' Pinning runs only after every array has its final size. A later ReDim of any field would
        ' create a new array that no handle pins, and PlaySound would then receive that array.
        pinHandles(0) = GCHandle.Alloc(wavDone, GCHandleType.Pinned)
        pinHandles(1) = GCHandle.Alloc(wavPDone, GCHandleType.Pinned)
        pinHandles(2) = GCHandle.Alloc(wavMChange, GCHandleType.Pinned)
        pinHandles(3) = GCHandle.Alloc(wavApprove, GCHandleType.Pinned)
        pinHandles(4) = GCHandle.Alloc(wavAlert, GCHandleType.Pinned)
        pinHandles(5) = GCHandle.Alloc(wavSLimit, GCHandleType.Pinned)
        pinHandles(6) = GCHandle.Alloc(wavDing, GCHandleType.Pinned)
    End Sub

    ''' <summary>
    ''' Win32 PlaySound flag values; the Play methods combine only SND_ASYNC, SND_NODEFAULT and
    ''' SND_MEMORY.
    ''' </summary>
    Public Const SND_SYNC = &H0
    Public Const SND_ASYNC = &H1
    Public Const SND_MEMORY = &H4
    Public Const SND_ALIAS = &H10000
    Public Const SND_NODEFAULT = &H2
    Public Const SND_FILENAME = &H20000     '/* name is a file name */
    Public Const SND_RESOURCE = &H40004     '/* name is a resource name or atom */

    Public Sub PlayDone()
        ' Any error from the call is swallowed, so a failed playback never reaches the caller.
        On Error Resume Next
        ' SND_ASYNC returns before playback ends while the data is still read from this array,
        ' which the field keeps referenced and the handle keeps pinned. SND_NODEFAULT keeps silence
        ' instead of the default sound when the data cannot be played, e.g. the one-byte buffer of
        ' an empty file.
        PlaySound(wavDone, Nothing, SND_ASYNC Or SND_NODEFAULT Or SND_MEMORY)
    End Sub

    ''' <summary>
    ''' Each remaining Play method repeats the PlayDone call and flags with its own array.
    ''' </summary>
    Public Sub PlayPDone()
        On Error Resume Next
        PlaySound(wavPDone, Nothing, SND_ASYNC Or SND_NODEFAULT Or SND_MEMORY)
    End Sub

    Public Sub PlayMChange()
        On Error Resume Next
        PlaySound(wavMChange, Nothing, SND_ASYNC Or SND_NODEFAULT Or SND_MEMORY)
    End Sub

    Public Sub PlayApprove()
        On Error Resume Next
        PlaySound(wavApprove, Nothing, SND_ASYNC Or SND_NODEFAULT Or SND_MEMORY)
    End Sub

    Public Sub PlayAlert()
        On Error Resume Next
        PlaySound(wavAlert, Nothing, SND_ASYNC Or SND_NODEFAULT Or SND_MEMORY)
    End Sub

    Public Sub PlaySLimit()
        On Error Resume Next
        PlaySound(wavSLimit, Nothing, SND_ASYNC Or SND_NODEFAULT Or SND_MEMORY)
    End Sub

    Public Sub PlayDing()
        On Error Resume Next
        PlaySound(wavDing, Nothing, SND_ASYNC Or SND_NODEFAULT Or SND_MEMORY)
    End Sub

End Class

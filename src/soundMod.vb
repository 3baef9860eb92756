''' <summary>
''' Sound numbers 1 to 5 select both the file name in fxSound and its switch in useSound. Index 0 of
''' each array is reserved.
''' </summary>
Module soundMod
    'Next Lines are Global for development purposes
    Public Const FRMSND As Short = 1
    Public Const CLSSND As Short = 2
    Public Const BTNSND As Short = 3
    Public Const CHKSND As Short = 4
    Public Const DRPSND As Short = 5
    ''' <summary>
    ''' Index 0 is the master switch for all sounds. Entries start as False, so nothing plays until
    ''' code sets them.
    ''' </summary>
    Public useSound(5) As Boolean
    Public sndAppPath As String = Application.StartupPath
    ''' <summary>
    ''' Must end with a backslash, because file names are appended directly, for example "c:\Program
    ''' Files\LorraTec\sharedfiles\fxsounds\click1.wav".
    ''' </summary>
    Public fxSndPath As String = "c:\Program Files\LorraTec\sharedfiles\fxsounds\"
    Public fxSound(5) As String

    Sub playASound(ByVal wavfile As String)

        ' Invoke sound playback.

        '9/24/09 changed to use simpler function to play system *.wav sounds.

        Dim sound As New SoundClass
        sound.PlaySoundFile(wavfile)
    End Sub
    Class SoundClass
        ' PlaySound arguments and flags
        ' This constants are passed to the PlaySound procedure
        Public Const SND_SYNC As Integer = &H0
        Public Const SND_ASYNC As Integer = &H1
        Public Const SND_FILENAME As Integer = &H20000
        Public Const SND_RESOURCE As Integer = &H40004

        ' Declaration for accessing the Win32 API procedure
        Declare Auto Function PlaySound Lib "winmm.dll" (ByVal _
             name As String, ByVal hmod As Integer, ByVal flags As Integer) _
            As Integer

        Sub PlaySoundFile(ByVal filename As String)
            ' Asynchronous, so the call returns at once and a new sound stops any that is still
            ' playing. hmod is 0 because the name is a file path, not a resource.
            PlaySound(filename, 0, SND_ASYNC Or SND_FILENAME)
        End Sub
    End Class 'SoundClass
    Sub playSound(ByVal wavfile As String)
        playASound(wavfile)
    End Sub

    'Considered GLOBAL
    'for quick reference now for disabling sounds quickly.
    '1/25/07 created to prevent unwanted system sounds on system.
    Sub SNDFX(ByVal soundNum As Short)
        ' fxSound(0) starts as Nothing, which compares unequal to "set", so the file names are
        ' filled in on the first call only.
        If fxSound(0) <> "set" Then
            setSounds()
        End If

        ' soundNum must be 1 to 5, and values outside 0 to 5 throw IndexOutOfRangeException. Both the
        ' master switch and the sound's own switch must be on.
        If useSound(0) And useSound(soundNum) Then
            playASound(fxSndPath + fxSound(soundNum))
        End If
    End Sub
    'manage sounds
    Sub setSounds()
        ' Marks the names as filled in so SNDFX does not call this again.
        fxSound(0) = "set"
        fxSound(1) = "click1.wav"
        fxSound(2) = "click2.wav"
        fxSound(3) = "click3.wav"
        fxSound(4) = "click4.wav"
        fxSound(5) = "panelout.wav"
    End Sub

End Module

''' <summary>
''' Shared string constants: two fixed MAC texts, a placeholder for an unidentified entry, and the
''' .wav extension and file-dialog filter.
''' </summary>
Public Class WatchPCConst
    Public Const WATCH_PC_ERR_MAC As String = "0F:0F:0F:0F:0F:0F"
    Public Const WATCH_PC_BROADCAST_MAC As String = "FF:FF:FF:FF:FF:FF"
    Public Const WATCH_PC_UNIDENTIFIED As String = "--------"
    Public Const ENV_SOUND_EXTENSION As String = ".wav"
    Public Const ENV_SOUND_FILTER As String = "*.wav|*.wav"
End Class

''' <summary>
''' Declares a callback contract for memory updates and pending changed values, plus board status
''' codes.
''' </summary>
Public Interface OrionDataConsumer
    Sub MemoryUpdated(ByVal Addr As Long, ByVal Bsize As Integer, ByVal buffer() As Byte)
    Function Dirty() As Boolean
    Function GetNewValueAsBuffer() As Byte()
    Sub CleanDirtyFlag()
End Interface

Public Enum OrionBoardStatus
    obsOk = 0
    obsNak = 1
    obsError = 2
    obsBusyLive = 3
End Enum

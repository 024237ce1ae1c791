''' <summary>
''' Holds one log entry, its kind, text and timestamp, set together by the constructor and stored as
''' given.
''' </summary>
Class LogItem

    Enum DataTypes
        Incoming
        Outgoing
        BadTransmission
        Message
    End Enum

    Public Property DataType As DataTypes
    Public Property Data As String
    Public Property Timestamp As String


    ''' <summary>
    ''' Direction fills DataType, and the timestamp stays a plain string, so no format is checked.
    ''' </summary>
    Public Sub New(ByVal Direction As DataTypes, ByVal Data As String, Timestamp As String)
        DataType = Direction
        Me.Data = Data
        Me.Timestamp = Timestamp
    End Sub

End Class

Imports System.Net

''' <summary>
''' Link settings passed between EthernetCom calls. Because this is a class, changes made by those
''' methods are seen by the caller.
''' </summary>
Public Class NetworkConfig

    Public _IP As IPAddress

    Public Property IP() As IPAddress
        Get
            Return _IP
        End Get
        Set(ByVal value As IPAddress)
            _IP = value
        End Set
    End Property

    Public _Port As Integer

    Public Property Port() As Integer
        Get
            Return _Port
        End Get
        Set(ByVal value As Integer)
            _Port = value
        End Set
    End Property

    Public _LocalIP As IPAddress

    Public Property localIP() As IPAddress
        Get
            Return _LocalIP
        End Get
        Set(ByVal value As IPAddress)
            _LocalIP = value
        End Set
    End Property

    Public _strTxData As String

    Public Property strTxData() As String
        Get
            Return _strTxData
        End Get
        Set(ByVal Value As String)
            _strTxData = Value
        End Set
    End Property
    ''' <summary>
    ''' The reply length the receive loops wait for. The byte form of TCPCommunicate sets it to
    ''' payload plus 10, and 0 tells the text form that no reply is expected.
    ''' </summary>
    Public _readBytes As Integer
    Public Property readBytes() As Integer
        Get
            Return _readBytes
        End Get
        Set(ByVal value As Integer)
            _readBytes = value
        End Set
    End Property
    Public _Enabled As Boolean
    Public Property Enabled() As Boolean
        Get
            Return _Enabled
        End Get
        Set(ByVal value As Boolean)
            _Enabled = value
        End Set
    End Property

    Public _Name As String
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    ''' <summary>
    ''' Matched against NetworkInterface.Id to find the same adapter again.
    ''' </summary>
    Public _nicID As String
    Public Property nicID() As String
        Get
            Return _nicID
        End Get
        Set(ByVal Value As String)
            _nicID = Value
        End Set
    End Property

    ''' <summary>
    ''' When True, the first 10 reply bytes are dropped. The text form of TCPCommunicate resets it to
    ''' True after each call.
    ''' </summary>
    Public _FormatString As Boolean
    Public Property formatstring() As Boolean
        Get
            Return _FormatString
        End Get
        Set(ByVal Value As Boolean)
            _FormatString = Value
        End Set
    End Property

    Public _ReceiveData As Boolean
    Public Property receivedata() As Boolean
        Get
            Return _ReceiveData
        End Get
        Set(ByVal Value As Boolean)
            _ReceiveData = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only by the byte form of TCPCommunicate, and only when formatstring is True. When set, the payload
    ''' length comes from reply byte 5 instead of bytesToRead.
    ''' </summary>
    Public _NewProtocol As Boolean
    Public Property newprotocol() As Boolean
        Get
            Return _NewProtocol
        End Get
        Set(ByVal Value As Boolean)
            _NewProtocol = Value
        End Set
    End Property

End Class

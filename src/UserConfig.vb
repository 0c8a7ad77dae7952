''' <summary>
''' UserConfig
''' Revision: 0
''' Date of last R Number: October 2014
''' </summary>
Public Class UserConfig

    ''' <summary>
    ''' All four backing fields are public and can be set directly. No setter validates, so Port and
    ''' IP are kept as unparsed text.
    ''' </summary>
    Public _Version As Double
    Public _Protocol As String
    Public _Port As String
    Public _IP As String

    ''' <summary>
    ''' Numeric Version
    ''' No alpha characters are allowed.
    ''' </summary>
    Public Property Version As Double
        Get
            Return _Version
        End Get
        Set(ByVal value As Double)
            _Version = value
        End Set
    End Property

    ''' <summary>
    ''' IP Protocol
    ''' </summary>
    Public Property Protocol As String
        Get
            Return _Protocol
        End Get
        Set(ByVal value As String)
            _Protocol = value
        End Set
    End Property

    ''' <summary>
    ''' Port
    ''' </summary>
    Public Property Port As String
        Get
            Return _Port
        End Get
        Set(ByVal value As String)
            _Port = value
        End Set
    End Property

    ''' <summary>
    ''' IP address
    ''' </summary>
    Public Property IP As String
        Get
            Return _IP
        End Get
        Set(ByVal value As String)
            _IP = value
        End Set
    End Property

End Class

' Sends one text message through a web SMS gateway. The caller sets UserName, Password, SMSTO,
' smsFrom and smsMessage, then calls SendMessage. SendMessage escapes each value into the query
' string, posts the message as the body and stores the reply. Reading Response turns that stored
' reply into a status text by way of responseCodes.
Option Explicit On 
Public Class SMS24x
    Dim _userName As String = ""
    Dim _password As String = ""
    Dim _gatewayURL As String = ""
    Dim _response As String = ""
    Dim _smsTo As String = ""
    ''' <summary>
    ''' Unlike the other fields, this one starts as Nothing; QueryValue sends it as an empty value.
    ''' </summary>
    Dim _smsFrom As String

    Dim _smsMessage As String = ""

    Public Function SendMessage() As String
        ' Without credentials, no request is made, and an empty string is returned after the
        ' message box.
        If UserName = "" Or Password = "" Then
            MsgBox("Please supply both a username and password to this function")
            Return ""
        End If
        ' Building the address overwrites any GateWayURL set beforehand.
        GateWayURL = "http://www.24x.com/sendsms/sendsms.aspx" & "?user=" & QueryValue(UserName) & "&password=" & QueryValue(Password) & "&smsto=" & QueryValue(SMSTO) & "&smsfrom=" & QueryValue(smsFrom) & "&smsmsg=" & QueryValue(smsMessage)
        Dim encoding As New System.Text.UTF8Encoding

        Dim uri As New Uri(GateWayURL)
        Dim httpWReq As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(uri), System.Net.HttpWebRequest)
        httpWReq.KeepAlive = False
        httpWReq.Timeout = 40000
        httpWReq.Method = "POST"

        httpWReq.ContentType = "application/x-www-form-urlencoded"
        ' The message goes out twice, once in the query string and once as the UTF-8 body.
        ' ContentLength must match the bytes written or the request fails.
        Dim bytes As Byte() = encoding.GetBytes(smsMessage)
        httpWReq.ContentLength = bytes.Length
        ' Errors while opening or writing this stream come before the Try block and reach the
        ' caller uncaught.
        Dim newStream As IO.Stream = httpWReq.GetRequestStream
        newStream.Write(bytes, 0, bytes.Length)
        newStream.Close()
        Try


            ' GetResponse throws a WebException for a non-success HTTP status, a time-out or a
            ' network failure, and the Catch turns it into its message.
            Dim hwrsp As System.Net.HttpWebResponse = DirectCast(httpWReq.GetResponse, System.Net.HttpWebResponse)
            Dim newreader As New IO.StreamReader(hwrsp.GetResponseStream, System.Text.Encoding.ASCII)
            Response = newreader.ReadToEnd()
            newreader.Close()


            ' The return goes through the Response getter, so a reply of " 09" is returned as
            ' "Insufficient credits." and an unknown reply comes back as an empty string.
            Return Response
        Catch ex As System.Net.WebException
            ' The exception text is returned directly; read back through Response, it maps to an
            ' empty string unless the text is itself one of the codes.
            Response = (ex.Message.ToString)
            Return ex.Message.ToString
        End Try

    End Function
    Public Property smsMessage() As String
        Get
            Return _smsMessage
        End Get
        Set(ByVal value As String)
            _smsMessage = value
        End Set
    End Property

    Public Property smsFrom() As String
        Get
            Return _smsFrom
        End Get
        Set(ByVal value As String)
            _smsFrom = value
        End Set
    End Property
    Public Property SMSTO() As String
        Get
            Return _smsTo
        End Get
        Set(ByVal value As String)
            _smsTo = value
        End Set
    End Property
    Public Property GateWayURL() As String
        Get
            Return _gatewayURL
        End Get
        Set(ByVal value As String)
            _gatewayURL = value
        End Set
    End Property
    Private Function responseCodes(ByVal responseCode As String) As String
        responseCode = Trim(responseCode)
        Select Case responseCode
            Case "01"
                Return ("Username or password incorrect.")
            Case "02"
                Return ("smsTo missing.")
            Case "03"
                Return ("smsFrom missing.")
            Case "04"
                Return ("Smsmsg missing.")
            Case "05"
                Return ("Smstype invalid.")
            Case "06"
                Return ("Send Date greater that one month in the future.")
            Case "07"
                Return ("Invalid operator code.")
            Case "08"
                Return ("Operator required for Nokia logo.")
            Case "09"
                Return ("Insufficient credits.")
            Case "10"
                Return ("More than 100 mobile numbers in then smsTo field")
            Case "11"
                Return ("WAP Push combined field length greater than 90 characters")
            Case "00"
                Return ("Success")
        End Select
        Return ("")
    End Function
    ''' <summary>
    ''' The setter keeps the raw reply and the getter always decodes it, so the raw text cannot be
    ''' read back through this property.
    ''' </summary>
    Public Property Response() As String
        Get
            Return responseCodes(_response)
        End Get
        Set(ByVal value As String)
            _response = value
        End Set
    End Property
    Public Property Password() As String
        Get
            Return _password
        End Get
        Set(ByVal value As String)
            _password = value
        End Set
    End Property
    Public Property UserName() As String
        Get
            Return _userName
        End Get

        Set(ByVal value As String)
            _userName = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing becomes an empty value; anything else is percent-escaped, so characters such as
    ''' &amp; or = cannot split the query string.
    ''' </summary>
    Private Function QueryValue(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return Uri.EscapeDataString(value)
    End Function

    ''' <summary>
    ''' Trims the input, keeps ASCII letters and digits, and writes any other character as %
    ''' followed by the hex of its Asc code; for example, a space (32) becomes %20.
    ''' </summary>
    Private Function URLEncode(ByVal strData As Object) As String


        Dim i As Object
        Dim j As Object
        Dim v As Object
        Dim data As Object = Trim(strData)
        Dim result As Object = ""
        For i = 1 To Len(data)
            v = Mid(data, i, 1)
            j = Asc(v)
            If ((j >= 48 And j <= 57) Or (j >= 97 And j <= 122) _
                        Or (j >= 65 And j <= 90)) Then
                result = result & v
            Else
                result = result & "%" & Hex(j)
            End If
        Next
        Return result
    End Function
End Class

' A stand-in for the framework's System.Management (Windows Management Instrumentation), written
' for this program and built instead of the framework's assembly on a machine that is not Windows.
' It offers only what Form1 calls: ManagementObjectSearcher(scope, query) with Get(),
' ManagementObjectCollection (For Each), ManagementObject with its default Item(name) property,
' and ManagementException. It answers one query for real,
'     SELECT * FROM Win32_PnPEntity WHERE DeviceID LIKE '<pattern>'
' with WQL's LIKE (% any run of characters, _ one character, [...] one character of a set or
' range written a=f, [^...] one character not in it; comparisons ignore case; a backslash inside
' the quoted pattern escapes the next character, so \\ stands for one backslash), in the namespace
' root\CIMV2. The Win32_PnPEntity instances come from the device stand-ins' list: the file named
' by the environment variable STANDIN_DEVICES, one line per running device stand-in,
' "<serial>\t<port>\t<model description>", each giving one instance with
'     DeviceID  FTDIBUS\VID_0403+PID_6015+<serial>\0000
'     Name      USB Serial Port (<port>)
' An unset variable or a missing file means no devices (an empty collection). Any other query or
' namespace, or a device list that exists but cannot be read, throws ManagementException.

Imports System.Collections
Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace System.Management

    ''' <summary>
    ''' The error WMI reports for a bad query or namespace, or a device list it cannot read.
    ''' </summary>
    <Serializable()>
    Public Class ManagementException
        Inherits SystemException

        Public Sub New()
            MyBase.New("Generic failure ")
        End Sub

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(message As String, innerException As Exception)
            MyBase.New(message, innerException)
        End Sub
    End Class

    ''' <summary>
    ''' One Win32_PnPEntity instance. Property names ignore case, as in WMI.
    ''' </summary>
    Public Class ManagementObject
        Private ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(deviceId As String, name As String)
            values("DeviceID") = deviceId
            values("Name") = name
        End Sub

        ''' <summary>
        ''' The value of a property; a name the class does not have throws ManagementException.
        ''' </summary>
        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                Dim value As Object = Nothing
                If propertyName Is Nothing OrElse Not values.TryGetValue(propertyName, value) Then
                    Throw New ManagementException("Not found ")
                End If
                Return value
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The result of ManagementObjectSearcher.Get, walked with For Each.
    ''' </summary>
    Public Class ManagementObjectCollection
        Implements IEnumerable, IDisposable

        Private ReadOnly items As List(Of ManagementObject)

        Friend Sub New(items As List(Of ManagementObject))
            Me.items = items
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>
    ''' Runs one WQL query in one namespace. The query is checked and run by Get, as in WMI.
    ''' </summary>
    Public Class ManagementObjectSearcher
        Implements IDisposable

        Private ReadOnly scopePath As String
        Private ReadOnly queryText As String

        ' SELECT * FROM Win32_PnPEntity WHERE DeviceID LIKE '...' (or "..."); keywords, class and
        ' property names ignore case. Inside the quotes a backslash escapes the next character.
        Private Shared ReadOnly QueryPattern As New Regex(
            "^\s*SELECT\s+\*\s+FROM\s+Win32_PnPEntity\s+WHERE\s+DeviceID\s+LIKE\s+" &
            "(?:'(?<p>(?:\\.|[^'\\])*)'|""(?<p>(?:\\.|[^""\\])*)"")\s*$",
            RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant)

        Public Sub New(scope As String, queryString As String)
            scopePath = scope
            queryText = queryString
        End Sub

        Public Sub New(queryString As String)
            Me.New("root\CIMV2", queryString)
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            If Not IsCimv2(scopePath) Then
                Throw New ManagementException("Invalid namespace ")
            End If

            Dim m As Match = Nothing
            If queryText IsNot Nothing Then m = QueryPattern.Match(queryText)
            If m Is Nothing OrElse Not m.Success Then
                Throw New ManagementException("Invalid query ")
            End If

            Dim matcher As Regex = LikeToRegex(Unescape(m.Groups("p").Value))

            Dim found As New List(Of ManagementObject)
            For Each device In ReadDeviceList()
                Dim deviceId As String = "FTDIBUS\VID_0403+PID_6015+" & device(0) & "\0000"
                If matcher.IsMatch(deviceId) Then
                    found.Add(New ManagementObject(deviceId, "USB Serial Port (" & device(1) & ")"))
                End If
            Next
            Return New ManagementObjectCollection(found)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ' root\CIMV2, also written \\.\root\cimv2 or with forward slashes.
        Private Shared Function IsCimv2(scope As String) As Boolean
            If scope Is Nothing Then Return False
            Dim s As String = scope.Replace("/"c, "\"c)
            If s.StartsWith("\\.\") Then s = s.Substring(4)
            Return String.Equals(s, "root\cimv2", StringComparison.OrdinalIgnoreCase)
        End Function

        ' Undoes the string literal's escapes: \\ is one backslash, \' and \" are quotes.
        Private Shared Function Unescape(literal As String) As String
            Dim sb As New StringBuilder()
            Dim i As Integer = 0
            While i < literal.Length
                Dim c As Char = literal(i)
                If c = "\"c Then
                    If i + 1 >= literal.Length Then Throw New ManagementException("Invalid query ")
                    Dim n As Char = literal(i + 1)
                    If n <> "\"c AndAlso n <> "'"c AndAlso n <> """"c Then
                        Throw New ManagementException("Invalid query ")
                    End If
                    sb.Append(n)
                    i += 2
                Else
                    sb.Append(c)
                    i += 1
                End If
            End While
            Return sb.ToString()
        End Function

        ' Turns a WQL LIKE pattern into an anchored regular expression that ignores case.
        Private Shared Function LikeToRegex(pattern As String) As Regex
            Dim sb As New StringBuilder("^")
            Dim i As Integer = 0
            While i < pattern.Length
                Dim c As Char = pattern(i)
                Select Case c
                    Case "%"c
                        sb.Append(".*")
                        i += 1
                    Case "_"c
                        sb.Append(".")
                        i += 1
                    Case "["c
                        Dim close As Integer = pattern.IndexOf("]"c, i + 1)
                        If close < 0 Then Throw New ManagementException("Invalid query ")
                        Dim body As String = pattern.Substring(i + 1, close - i - 1)
                        sb.Append("[")
                        Dim j As Integer = 0
                        If body.StartsWith("^") Then
                            sb.Append("^")
                            j = 1
                        End If
                        While j < body.Length
                            If j + 2 < body.Length AndAlso body(j + 1) = "="c Then
                                sb.Append(CharEscape(body(j))).Append("-").Append(CharEscape(body(j + 2)))
                                j += 3
                            Else
                                sb.Append(CharEscape(body(j)))
                                j += 1
                            End If
                        End While
                        sb.Append("]")
                        i = close + 1
                    Case Else
                        sb.Append(CharEscape(c))
                        i += 1
                End Select
            End While
            sb.Append("$")
            Return New Regex(sb.ToString(), RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant)
        End Function

        Private Shared Function CharEscape(c As Char) As String
            Return "\u" & AscW(c).ToString("X4")
        End Function

        ' The device stand-ins' list: one {serial, port, model description} per usable line.
        Private Shared Function ReadDeviceList() As List(Of String())
            Dim devices As New List(Of String())
            Dim path As String = Environment.GetEnvironmentVariable("STANDIN_DEVICES")
            If String.IsNullOrEmpty(path) Then Return devices

            Dim lines As New List(Of String)
            Try
                Using stream As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete)
                    Using reader As New StreamReader(stream, New UTF8Encoding(False))
                        Dim line As String = reader.ReadLine()
                        While line IsNot Nothing
                            lines.Add(line)
                            line = reader.ReadLine()
                        End While
                    End Using
                End Using
            Catch ex As FileNotFoundException
                Return devices
            Catch ex As DirectoryNotFoundException
                Return devices
            Catch ex As Exception
                Throw New ManagementException("Cannot read the device list " & path & ": " & ex.Message, ex)
            End Try

            Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each line In lines
                Dim fields() As String = line.TrimEnd(ControlChars.Cr).Split(ControlChars.Tab)
                If fields.Length < 3 OrElse fields(0) = "" OrElse fields(1) = "" Then Continue For
                If Not seen.Add(fields(0)) Then Continue For
                devices.Add(New String() {fields(0), fields(1), fields(2)})
            Next
            Return devices
        End Function
    End Class

End Namespace

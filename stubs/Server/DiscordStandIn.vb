' Stand-in for the Discord desktop client (a host program that is not on this machine).
' It answers the launcher's Discord IPC, as the DiscordRichPresence package (rich presence) and
' CaptureDiscordDesktopAccessCode (sign-in) speak it under Mono, on two Unix sockets:
'   <XDG_RUNTIME_DIR, else TMPDIR, TMP, TEMP, else /temp>/discord-ipc-0   (the DiscordRichPresence package)
'   <Path.GetTempPath()>/CoreFxPipe_discord-ipc-0                          (NamedPipeClientStream(".", "discord-ipc-0"))
' A frame is an Int32 opcode, an Int32 payload length (little-endian) and UTF-8 JSON.
' Handshake -> READY; SET_ACTIVITY -> records the presence and answers; AUTHORIZE -> a fresh code, or an
' error when the web stand-in's data file says "discord": {"declineAuthorize": true}; ping -> pong;
' close -> closes. The presences set and the codes issued are written to discord-state.json beside the data file.
Imports System.IO
Imports System.Net.Sockets
Imports System.Runtime.Serialization.Json
Imports System.Text
Imports System.Threading
Imports System.Xml
Imports System.Xml.Linq

Public Module DiscordStandIn

    Private ReadOnly StateLock As New Object
    Private ReadOnly Presences As New List(Of String)
    Private ReadOnly Codes As New List(Of String())

    Public Sub Start()

        Dim richPresenceFolder As String = If(If(If(If(Environment.GetEnvironmentVariable("XDG_RUNTIME_DIR"),
            Environment.GetEnvironmentVariable("TMPDIR")), Environment.GetEnvironmentVariable("TMP")),
            Environment.GetEnvironmentVariable("TEMP")), "/temp")

        SaveState()
        Listen(Path.Combine(richPresenceFolder, "discord-ipc-0"))
        Listen(Path.Combine(Path.GetTempPath(), "CoreFxPipe_discord-ipc-0"))

    End Sub

    ''' <summary>True once for a code this stand-in issued.</summary>
    Public Function TakeCode(code As String) As Boolean

        SyncLock StateLock
            For Each issued As String() In Codes
                If issued(0) = code AndAlso issued(2) = "false" Then
                    issued(2) = "true"
                    SaveState()
                    Return True
                End If
            Next
        End SyncLock
        Return False

    End Function

    Private Sub Listen(socketPath As String)

        Directory.CreateDirectory(Path.GetDirectoryName(socketPath))
        If File.Exists(socketPath) Then File.Delete(socketPath)

        Dim listener As New Socket(AddressFamily.Unix, SocketType.Stream, ProtocolType.Unspecified)
        listener.Bind(New Mono.Unix.UnixEndPoint(socketPath))
        listener.Listen(10)
        Console.WriteLine("discord: listening on " & socketPath)

        Dim acceptThread As New Thread(Sub()
                                           Do
                                               Dim client As Socket = listener.Accept()
                                               Dim clientThread As New Thread(Sub() Serve(client, socketPath))
                                               clientThread.IsBackground = True
                                               clientThread.Start()
                                           Loop
                                       End Sub)
        acceptThread.IsBackground = True
        acceptThread.Start()

    End Sub

    Private Sub Serve(client As Socket, socketPath As String)

        Dim clientId As String = ""
        Try
            Using stream As New NetworkStream(client, True)
                Do
                    Dim header As Byte() = ReadBytes(stream, 8)
                    If header Is Nothing Then Exit Do
                    Dim opcode As Integer = BitConverter.ToInt32(header, 0)
                    Dim payload As Byte() = ReadBytes(stream, BitConverter.ToInt32(header, 4))
                    If payload Is Nothing Then Exit Do
                    Dim json As String = Encoding.UTF8.GetString(payload)
                    Console.WriteLine("discord: " & socketPath & " <- " & opcode & " " & json)

                    Select Case opcode
                        Case 0
                            clientId = ParseJson(json).Element("client_id").Value
                            Send(stream, socketPath, 1, "{""cmd"":""DISPATCH"",""evt"":""READY"",""data"":{""v"":1," &
                                """config"":{""cdn_host"":""cdn.discordapp.com"",""api_endpoint"":""//discord.com/api"",""environment"":""production""}," &
                                """user"":{""id"":""100000000000000001"",""username"":""standinuser"",""discriminator"":""0"",""global_name"":""Stand-in User""," &
                                """avatar"":null,""bot"":false,""flags"":0,""premium_type"":0}},""nonce"":null}")
                        Case 1
                            Dim answer As String = AnswerCommand(ParseJson(json), clientId, socketPath)
                            If answer <> "" Then Send(stream, socketPath, 1, answer)
                        Case 2
                            Exit Do
                        Case 3
                            Send(stream, socketPath, 4, json)
                    End Select
                Loop
            End Using
        Catch ex As Exception
            Console.WriteLine("discord: " & socketPath & " connection ended: " & ex.Message)
        End Try
        Console.WriteLine("discord: " & socketPath & " closed")

    End Sub

    Private Function AnswerCommand(message As XElement, clientId As String, socketPath As String) As String

        Dim command As String = message.Element("cmd").Value
        Dim args As XElement = message.Element("args")
        Dim nonce As String = ToJson(message.Element("nonce"))

        If command = "SET_ACTIVITY" Then
            ' A missing or null activity clears the presence; it is recorded as null.
            Dim activity As String = ToJson(args.Element("activity"))
            SyncLock StateLock
                Presences.Add("{""time"":" & Quote(DateTime.UtcNow.ToString("o")) & ",""socket"":" & Quote(socketPath) &
                    ",""client_id"":" & Quote(clientId) & ",""pid"":" & ToJson(args.Element("pid")) & ",""activity"":" & activity & "}")
                SaveState()
            End SyncLock
            Return "{""cmd"":""SET_ACTIVITY"",""data"":" & activity & ",""evt"":null,""nonce"":" & nonce & "}"
        End If

        If command = "AUTHORIZE" Then
            If UserDeclines() Then
                Return "{""cmd"":""AUTHORIZE"",""data"":{""code"":5000,""message"":""OAuth2 Error: access_denied: The resource owner or authorization server denied the request""},""evt"":""ERROR"",""nonce"":" & nonce & "}"
            End If
            Dim codeBytes(14) As Byte
            Using rng = System.Security.Cryptography.RandomNumberGenerator.Create()
                rng.GetBytes(codeBytes)
            End Using
            Dim code As String = BitConverter.ToString(codeBytes).Replace("-", "").ToLowerInvariant()
            Dim forClient As String = If(args.Element("client_id") Is Nothing, clientId, args.Element("client_id").Value)
            SyncLock StateLock
                Codes.Add(New String() {code, forClient, "false"})
                SaveState()
            End SyncLock
            Return "{""cmd"":""AUTHORIZE"",""data"":{""code"":" & Quote(code) & "},""evt"":null,""nonce"":" & nonce & "}"
        End If

        Return ""

    End Function

    Private Function UserDeclines() As Boolean

        If Not File.Exists(Program.DataFile) Then Return False
        Dim discord As XElement = ParseJson(File.ReadAllText(Program.DataFile)).Element("discord")
        Return discord IsNot Nothing AndAlso discord.Element("declineAuthorize") IsNot Nothing AndAlso
            discord.Element("declineAuthorize").Value = "true"

    End Function

    ' Called with StateLock held (or before the listeners start).
    Private Sub SaveState()

        Dim codeList As New List(Of String)
        For Each issued As String() In Codes
            codeList.Add("{""code"":" & Quote(issued(0)) & ",""client_id"":" & Quote(issued(1)) & ",""taken"":" & issued(2) & "}")
        Next
        ' Written beside and renamed over the old one, so a reader never sees a half-written file.
        Dim target As String = Path.Combine(Path.GetDirectoryName(Program.DataFile), "discord-state.json")
        File.WriteAllText(target & ".new",
            "{""presences"":[" & Environment.NewLine & String.Join("," & Environment.NewLine, Presences) & "]," & Environment.NewLine &
            """codes"":[" & Environment.NewLine & String.Join("," & Environment.NewLine, codeList) & "]}" & Environment.NewLine)
        If File.Exists(target) Then File.Replace(target & ".new", target, Nothing) Else File.Move(target & ".new", target)

    End Sub

    Private Sub Send(stream As Stream, socketPath As String, opcode As Integer, json As String)

        ' One write a frame: the DiscordRichPresence package expects a whole frame from one read.
        Dim payload As Byte() = Encoding.UTF8.GetBytes(json)
        Dim frame As Byte() = New Byte(7 + payload.Length) {}
        BitConverter.GetBytes(opcode).CopyTo(frame, 0)
        BitConverter.GetBytes(payload.Length).CopyTo(frame, 4)
        payload.CopyTo(frame, 8)
        stream.Write(frame, 0, frame.Length)
        stream.Flush()
        Console.WriteLine("discord: " & socketPath & " -> " & opcode & " " & json)

    End Sub

    ''' <summary>Reads exactly count bytes, or returns Nothing when the connection closes first.</summary>
    Private Function ReadBytes(stream As Stream, count As Integer) As Byte()

        Dim buffer As Byte() = New Byte(count - 1) {}
        Dim offset As Integer = 0
        While offset < count
            Dim bytesRead As Integer = stream.Read(buffer, offset, count - offset)
            If bytesRead = 0 Then Return Nothing
            offset += bytesRead
        End While
        Return buffer

    End Function

    ' JSON is read through the framework's JSON-to-XML reader: {"a":{"b":1}} becomes
    ' <root type="object"><a type="object"><b type="number">1</b></a></root>.
    Private Function ParseJson(json As String) As XElement

        Using reader As XmlDictionaryReader = JsonReaderWriterFactory.CreateJsonReader(Encoding.UTF8.GetBytes(json), XmlDictionaryReaderQuotas.Max)
            Return XElement.Load(reader)
        End Using

    End Function

    ''' <summary>The JSON text of one parsed value; a missing value is null.</summary>
    Private Function ToJson(value As XElement) As String

        If value Is Nothing Then Return "null"
        Using buffer As New MemoryStream()
            Using writer As XmlDictionaryWriter = JsonReaderWriterFactory.CreateJsonWriter(buffer, Encoding.UTF8, False)
                Call New XElement("root", value.Attributes(), value.Nodes()).WriteTo(writer)
            End Using
            ' The writer escapes every "/" as "\/"; plain slashes keep URLs readable.
            Return Encoding.UTF8.GetString(buffer.ToArray()).Replace("\/", "/")
        End Using

    End Function

    Private Function Quote(text As String) As String
        Return """" & text.Replace("\", "\\").Replace("""", "\""") & """"
    End Function

End Module

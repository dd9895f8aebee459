' Writes DiscordRPC log messages as timestamped lines appended to a text file. Each level method
' checks the Level threshold and, when the check passes, hands a tag to WriteLine, which formats
' the message, stamps the time and appends it under a lock.
Imports System.IO
Imports DiscordRPC.Logging

Public Class FileLogger
    Implements ILogger

    Private ReadOnly logPath As String
    Private ReadOnly lockObj As New Object()
    Public Property Level As LogLevel Implements ILogger.Level

    Public Sub New(Optional filePath As String = "discordrpc.log")
        logPath = filePath
        Level = LogLevel.Trace
    End Sub

    Private Sub WriteLine(tag As String, message As String, args As Object())
        Try
            ' Formatting runs only when arguments are given, so a plain message containing braces
            ' is written as is rather than throwing.
            Dim formattedMessage As String = If(args IsNot Nothing AndAlso args.Length > 0,
            String.Format(message, args),
            message)

            Dim logEntry = $"[{DateTime.Now:yyyy-MM-dd HH:mm:ss}] [{tag}] {formattedMessage}"

            ' The lock keeps concurrent appends through this instance from interleaving; any I/O
            ' or format failure is swallowed by the Catch, so logging never breaks the caller.
            SyncLock lockObj
                File.AppendAllText(logPath, logEntry & Environment.NewLine)
            End SyncLock
        Catch
            ' Ignore logging errors
        End Try
    End Sub

    Public Sub Trace(message As String, ParamArray args() As Object) Implements ILogger.Trace
        If Level <= LogLevel.Trace Then WriteLine("TRACE", message, args)
    End Sub

    Public Sub Info(message As String, ParamArray args() As Object) Implements ILogger.Info
        If Level <= LogLevel.Info Then WriteLine("INFO", message, args)
    End Sub

    Public Sub Warning(message As String, ParamArray args() As Object) Implements ILogger.Warning
        If Level <= LogLevel.Warning Then WriteLine("WARNING", message, args)
    End Sub

    Public Sub [Error](message As String, ParamArray args() As Object) Implements ILogger.Error
        If Level <= LogLevel.[Error] Then WriteLine("ERROR", message, args)
    End Sub
End Class

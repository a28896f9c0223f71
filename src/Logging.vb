' Appends lines of text to files in the working directory. Each call opens its own stream, seeks
' to the end, writes, and closes the stream, so nothing stays open between calls. The two-argument
' Log writes to a per-day file, then mirrors the line through the one-argument Log into log.txt
' with a timestamp.
Imports System.IO

Public Class Logging
    Sub Log(strText As String)
        ' Any failure here is silently dropped, so the mirrored call from the other overload never
        ' produces a second message.
        Try
            Dim fileOutStream As FileStream = New FileStream("log.txt", FileMode.OpenOrCreate)
            Dim writer As StreamWriter = New StreamWriter(fileOutStream)
            ' OpenOrCreate leaves the position at the start of an existing file, so without this
            ' seek each write would overwrite earlier lines instead of appending.
            writer.BaseStream.Seek(0, SeekOrigin.End)
            writer.WriteLine(Now() + "|" + strText)
            writer.Flush()
            writer.Close()
            fileOutStream.Close()
        Catch ex As Exception

        End Try
    End Sub
    Sub Log(strText As String, i As Integer)
        Try
            ' The file name is i, "log", then the date as yyyyMMdd (zero-padded, so no two days
            ' share a name), giving one file per prefix per day.
            Dim datum As String = Now.ToString("yyyyMMdd")
            Dim fileOutStream As FileStream = New FileStream(i & "log" & datum & ".txt", FileMode.OpenOrCreate)
            Dim writer As StreamWriter = New StreamWriter(fileOutStream)
            writer.BaseStream.Seek(0, SeekOrigin.End)
            writer.WriteLine(strText)
            writer.Flush()
            writer.Close()
            fileOutStream.Close()
            ' Reached only if the daily write succeeded; with i = 3 the log.txt line reads 3log,
            ' the eight date digits, a bar, then the text.
            Log(i & "log" & datum & "|" & strText)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Sub Save(strText As String)
        Try
            ' Same append pattern as Log, but to save.txt with no timestamp, and errors are shown
            ' to the user instead of dropped.
            Dim fileOutStream As FileStream = New FileStream("save.txt", FileMode.OpenOrCreate)
            Dim writer As StreamWriter = New StreamWriter(fileOutStream)
            writer.BaseStream.Seek(0, SeekOrigin.End)
            writer.WriteLine(strText)
            writer.Flush()
            writer.Close()
            fileOutStream.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class

' Stand-in for Microsoft Outlook (Microsoft.Office.Interop.Outlook): Outlook is a host program that
' is not here. Reached through CreateObject("Outlook.Application") (by its ProgId) and New, with
' only the members the program calls; constructing these objects never fails.
' Folder: the environment variable OUTLOOK_STANDIN_DIR names it (the temp folder otherwise).
'   Inbox\    the Inbox (GetDefaultFolder(olFolderInbox).Items), one mail per file, in file name
'             order: plain text with header lines "Subject:", "From:", "Date:", a blank line, then
'             the body; .eml files as an SMTP server's maildir writes them are read the same way.
'   Sent\     a mail made with CreateItem(olMailItem) is written here by Send.
'   Calendar\ an appointment made with CreateItem(olAppointmentItem) is written here by Save.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Microsoft.Office.Interop.Outlook

    <System.Runtime.InteropServices.ProgId("Outlook.Application")>
    Public Class Application
        Public Function GetNamespace(Type As String) As [NameSpace]
            Return New [NameSpace]
        End Function

        Public Function CreateItem(ItemType As OlItemType) As Object
            ' Any item type other than olAppointmentItem gives a MailItem, whereas Outlook creates
            ' an item of the type asked for.
            If ItemType = OlItemType.olAppointmentItem Then Return New AppointmentItem
            Return New MailItem
        End Function
    End Class

    Public Class [NameSpace]
        ''' <summary>
        ''' Empty body: the arguments are ignored and no profile is opened, unlike Outlook, where
        ''' Logon logs on to a MAPI profile.
        ''' </summary>
        Public Sub Logon(Optional Profile As Object = Nothing, Optional Password As Object = Nothing, Optional ShowDialog As Object = Nothing, Optional NewSession As Object = Nothing)
        End Sub

        Public Function GetDefaultFolder(FolderType As OlDefaultFolders) As MAPIFolder
            ' FolderType is ignored, so every call gives the Inbox, read again from its folder on
            ' each call, whereas Outlook returns the default folder that the constant names.
            Return New MAPIFolder With {.Items = New Items(Store.Folder("Inbox"))}
        End Function
    End Class

    Public Class MAPIFolder
        Public Items As Items
    End Class

    Public Class Items
        Private List As New List(Of MailItem)

        Friend Sub New(Folder As String)
            If Not Directory.Exists(Folder) Then Return
            For Each f In Directory.GetFiles(Folder).OrderBy(Function(x) x, StringComparer.Ordinal)
                List.Add(Store.Read(f))
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Return List(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class MailItem
        Public Subject As String = ""
        Public SenderName As String = ""
        Public ReceivedTime As Date
        Public Body As String = ""
        Public HTMLBody As String = ""
        Public [To] As String = ""
        ' The files' names; Attachments.Add(file) is what the code calls.
        Public ReadOnly Attachments As New List(Of String)

        Public Sub Send()
            Store.Write("Sent", "To: " & [To] & vbCrLf & "Subject: " & Subject & vbCrLf & "Date: " & Now.ToString("yyyy-MM-dd HH:mm:ss") _
                        & String.Concat(Attachments.Select(Function(a) vbCrLf & "Attachment: " & a)) _
                        & vbCrLf & vbCrLf & If(Body = "", HTMLBody, Body))
        End Sub
    End Class

    Public Class AppointmentItem
        Public Subject As String = ""
        Public Body As String = ""
        Public Start As Date
        Public [End] As Date
        Public ReminderSet As Boolean
        Public ReminderMinutesBeforeStart As Integer
        Public IsOnlineMeeting As Boolean

        Public Sub Save()
            Store.Write("Calendar", "Subject: " & Subject & vbCrLf & "Start: " & Start.ToString("yyyy-MM-dd HH:mm:ss") & vbCrLf _
                        & "End: " & [End].ToString("yyyy-MM-dd HH:mm:ss") & vbCrLf _
                        & If(ReminderSet, "Reminder: " & ReminderMinutesBeforeStart & " minutes before" & vbCrLf, "") & vbCrLf & Body)
        End Sub
    End Class

    Friend Module Store
        Private Made As Integer

        Friend Function Folder(Name As String) As String
            Dim Dir As String = Environment.GetEnvironmentVariable("OUTLOOK_STANDIN_DIR")
            If Dir = "" Then Dir = Path.GetTempPath()
            Return Path.Combine(Dir, Name)
        End Function

        Friend Sub Write(Name As String, Text As String)
            Made += 1
            Directory.CreateDirectory(Folder(Name))
            File.WriteAllText(Path.Combine(Folder(Name), Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & Made & ".txt"), Text)
        End Sub

        ' Header lines (continued lines start with a blank), a blank line, the body.
        Friend Function Read(FileName As String) As MailItem
            Dim Text As String = File.ReadAllText(FileName).Replace(vbCrLf, vbLf)
            Dim i As Integer = Text.IndexOf(vbLf & vbLf)
            If i < 0 Then i = Text.Length
            Dim h As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each l In Regex.Replace(Text.Substring(0, i), "\n[ \t]+", " ").Split(vbLf)
                If l.Contains(":") Then h(l.Substring(0, l.IndexOf(":")).Trim()) = Words(l.Substring(l.IndexOf(":") + 1).Trim())
            Next
            Dim m As New MailItem
            Dim Value As String = ""
            If h.TryGetValue("Subject", Value) Then m.Subject = Value
            If h.TryGetValue("From", Value) Then m.SenderName = Regex.Replace(Value, "^""?([^""<]*?)""?\s*<(.*)>$", Function(x) If(x.Groups(1).Value = "", x.Groups(2).Value, x.Groups(1).Value))
            If h.TryGetValue("Date", Value) Then Date.TryParse(Regex.Replace(Value, "\s*\(.*\)$", ""), m.ReceivedTime)
            If m.ReceivedTime = Nothing Then m.ReceivedTime = File.GetLastWriteTime(FileName)
            m.Body = If(i < Text.Length, Text.Substring(i + 2), "")
            Dim Cte As String = ""
            h.TryGetValue("Content-Transfer-Encoding", Cte)
            If LCase(Cte) = "base64" Then m.Body = Charset(h).GetString(Convert.FromBase64String(m.Body))
            If LCase(Cte) = "quoted-printable" Then m.Body = QP(Regex.Replace(m.Body, "=\n", ""), Charset(h))
            m.Body = m.Body.Replace(vbLf, vbCrLf)
            Return m
        End Function

        Private Function Charset(h As Dictionary(Of String, String)) As Encoding
            Dim t As String = ""
            h.TryGetValue("Content-Type", t)
            Dim c As Match = Regex.Match(t & "", "charset=""?([\w-]+)", RegexOptions.IgnoreCase)
            Return If(c.Success, Encoding.GetEncoding(c.Groups(1).Value), Encoding.UTF8)
        End Function

        ' Encoded words in header values: =?charset?B?...?= and =?charset?Q?...?=
        Private Function Words(v As String) As String
            Return Regex.Replace(Regex.Replace(v, "\?=\s+=\?", "?==?"), "=\?([^?]+)\?([BbQq])\?([^?]*)\?=", Function(x)
                Dim e As Encoding = Encoding.GetEncoding(x.Groups(1).Value)
                If UCase(x.Groups(2).Value) = "B" Then Return e.GetString(Convert.FromBase64String(x.Groups(3).Value))
                Return QP(x.Groups(3).Value.Replace("_", " "), e)
            End Function)
        End Function

        Private Function QP(s As String, e As Encoding) As String
            Dim b As New List(Of Byte)
            Dim i As Integer = 0
            Do While i < s.Length
                If s(i) = "="c AndAlso i + 2 < s.Length AndAlso Uri.IsHexDigit(s(i + 1)) AndAlso Uri.IsHexDigit(s(i + 2)) Then
                    b.Add(Convert.ToByte(s.Substring(i + 1, 2), 16))
                    i += 3
                Else
                    b.AddRange(Encoding.UTF8.GetBytes(s(i).ToString()))
                    i += 1
                End If
            Loop
            Return e.GetString(b.ToArray())
        End Function
    End Module

    Public Enum OlDefaultFolders
        olFolderInbox = 6
    End Enum

    Public Enum OlItemType
        olMailItem = 0
        olAppointmentItem = 1
    End Enum

End Namespace

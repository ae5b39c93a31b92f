' Shows one chat conversation and sends new messages from it. When Enter is pressed in the input
' box, the handler builds a uMessage from MainPage.UserInfo.UserId to this window's UserId. It
' then echoes the text into the history through SetMessage, clears the box and raises SendMessage.
' SetMessage is public and is the single path into the history: it skips empty text and an
' immediate repeat, cleans the text with FormatHTML, appends "sender : text" and scrolls down.
Imports SLYahooDuplex.YahooService
Imports System.Text.RegularExpressions
Imports System.Windows.Browser
Imports System.Windows.Controls
Imports System.Windows.Input

Partial Public Class ChatWindow
    Inherits UserControl

    ''' <summary>
    ''' Backing field for the other party's id, which is sent as strTo on each outgoing message.
    ''' </summary>
    Private _UserId As String
    Public Property UserId() As String
        Get
            Return _UserId
        End Get
        Set(ByVal value As String)
            _UserId = value
        End Set
    End Property

#Region "Events"
    Public Event SendMessage(ByVal Message As uMessage)
#End Region

#Region "Properties"
    ''' <summary>
    ''' Text last written to the history. SetMessage uses it to drop a back-to-back duplicate.
    ''' </summary>
    Private _lastMessage As String = ""
#End Region

#Region "Constructor"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Events"
    Private Sub lblChatMessage_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)
        ' The text is read, trimmed and echoed before the box is cleared, because clearing first
        ' would send and show an empty string.
        If e.Key = Key.Enter Then
            Dim o As New uMessage
            o.strFrom = MainPage.UserInfo.UserId
            o.strTo = UserId
            o.strMessage = txtChatMessage.Text.Trim
            SetMessage(MainPage.UserInfo.UserId, txtChatMessage.Text.Trim)
            txtChatMessage.Text = ""
            RaiseEvent SendMessage(o)
        End If
    End Sub
    Public Sub SetMessage(ByVal UserID As String, ByVal Message As String)
        If String.IsNullOrEmpty(Message) Then
            Return
        End If

        ' A repeat is skipped only once, because the memory is reset. For example, "hi" is shown,
        ' a second "hi" is dropped, and a third "hi" is shown again. Only the text is compared,
        ' not the sender.
        If _lastMessage = Message Then
            _lastMessage = ""
            Return
        End If

        Dim FinalString As String = UserID & " : " & FormatHTML(Message)

        lblChatHistory.Text &= FinalString & vbCrLf
        _lastMessage = Message
        ' A large fixed offset moves the view to the newest lines.
        svContent.ScrollToVerticalOffset(50000)
    End Sub

#Region "cleanup HTML"
    Private Function FormatHTML(ByVal value As String) As String
        ' Lazy match removes each tag separately: "<b>hi</b>" gives "hi". Decoding later can bring
        ' back "<" from "&lt;".
        Dim retValue As String = Regex.Replace(value, "<.*?>", "")
        ' Collapses a newline run followed by whitespace into one blank line. "a\n   b" becomes
        ' "a\n\nb", and "a\nb" is left unchanged.
        retValue = Regex.Replace(retValue, "\n+\s+", vbLf + vbLf)

        retValue = retValue.TrimStart
        retValue = HttpUtility.HtmlDecode(retValue)

        ' This runs after decoding, so it rewrites size attributes that are still in the text.
        ' Values 6–8 become 1, 9–12 become 2–5, 13 becomes 6 and 14–32 become 7. Order matters:
        ' size="13" becomes "6" after the "6" rule has already run, so it is not lowered again to
        ' "1".
        If retValue.Contains("size=""") Then
            retValue = retValue.Replace("size=""6""", "size=""1""")
            retValue = retValue.Replace("size=""7""", "size=""1""")
            retValue = retValue.Replace("size=""8""", "size=""1""")
            retValue = retValue.Replace("size=""9""", "size=""2""")
            retValue = retValue.Replace("size=""10""", "size=""3""")
            retValue = retValue.Replace("size=""11""", "size=""4""")
            retValue = retValue.Replace("size=""12""", "size=""5""")
            retValue = retValue.Replace("size=""13""", "size=""6""")
            retValue = retValue.Replace("size=""14""", "size=""7""")
            retValue = retValue.Replace("size=""15""", "size=""7""")
            retValue = retValue.Replace("size=""16""", "size=""7""")
            retValue = retValue.Replace("size=""17""", "size=""7""")
            retValue = retValue.Replace("size=""18""", "size=""7""")
            retValue = retValue.Replace("size=""19""", "size=""7""")
            retValue = retValue.Replace("size=""20""", "size=""7""")
            retValue = retValue.Replace("size=""21""", "size=""7""")
            retValue = retValue.Replace("size=""22""", "size=""7""")
            retValue = retValue.Replace("size=""23""", "size=""7""")
            retValue = retValue.Replace("size=""24""", "size=""7""")
            retValue = retValue.Replace("size=""25""", "size=""7""")
            retValue = retValue.Replace("size=""26""", "size=""7""")
            retValue = retValue.Replace("size=""27""", "size=""7""")
            retValue = retValue.Replace("size=""28""", "size=""7""")
            retValue = retValue.Replace("size=""29""", "size=""7""")
            retValue = retValue.Replace("size=""30""", "size=""7""")
            retValue = retValue.Replace("size=""31""", "size=""7""")
            retValue = retValue.Replace("size=""32""", "size=""7""")
        End If

        ' Matches an escape character, "[", then the shortest run of text up to the first "m".
        Dim ColorCodes As New Regex("\x1B\[(?<color>.*?)m")
        ' Escape codes are removed only when the text contains "#". Each matched sequence is
        ' deleted wherever that exact text appears.
        If retValue.Contains("#") Then
            For Each _match As Match In ColorCodes.Matches(retValue)
                retValue = retValue.Replace("" & Chr(27) & "[" & _match.Groups("color").ToString & "m", "")
            Next
        End If
        Return retValue
    End Function
#End Region

    Private Sub ChatWindow_SizeChanged(sender As Object, e As System.Windows.SizeChangedEventArgs) Handles Me.SizeChanged
        ' Leaves 100 pixels for the rest of the control. Abs keeps the value positive when the
        ' control is shorter, so a height of 60 gives 40.
        svContent.Height = Math.Abs(Me.ActualHeight - 100)
    End Sub
#End Region

End Class

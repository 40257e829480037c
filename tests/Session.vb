Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Xml.Serialization

' Uses the program as a user does: the main window started in its own working folder,
' its right-click menu, and each dialog that opens answered in turn.
Public Class Session
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Public Window As TELVOLIX
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private Unanswered As String
    Private Answering As Boolean
    Private Failure As Exception

    ' A fresh working folder and the first start.
    Public Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        Start()
    End Sub

    ' Changes the Connection.xml that the first start wrote, and starts the window again with it.
    Public Sub Configure(settings As Action(Of TELVOLIX.ConnectClass))
        Dim c = Connection()
        settings(c)
        Using stream As New FileStream(Path.Combine(Folder, "Connection.xml"), FileMode.Create)
            Serializer.Serialize(stream, c)
        End Using
        Window.Close()
        Start()
    End Sub

    Private Shared ReadOnly Serializer As New XmlSerializer(GetType(TELVOLIX.ConnectClass))

    Public Sub Start()
        Window = New TELVOLIX()
        Window.Show()
    End Sub

    Public Function Connection() As TELVOLIX.ConnectClass
        Using stream As New FileStream(Path.Combine(Folder, "Connection.xml"), FileMode.Open)
            Return CType(Serializer.Deserialize(stream), TELVOLIX.ConnectClass)
        End Using
    End Function

    ' \\localhost\... for a new folder of this machine beside the working folder, holding one file
    Public Function Share(name As String) As String
        Dim served = Path.Combine(Folder & "-shares", name)
        Directory.CreateDirectory(served)
        File.WriteAllText(Path.Combine(served, name & ".txt"), name)
        Return "\\localhost" & served.Replace("/", "\")
    End Function

    Public ReadOnly Property Status As String
        Get
            Return Window.Controls("lblStatus").Text
        End Get
    End Property

    ' Drives S: and T: set to two folders of this machine
    Public Shared Function WithTwoDrives() As Session
        Dim user As New Session()
        user.Configure(Sub(c)
                           c.Path1 = user.Share("share1")
                           c.Drive2 = "T:\"
                           c.Path2 = user.Share("share2")
                       End Sub)
        Return user
    End Function

    Public Function MenuItem(text As String) As ToolStripItem
        Return Window.ContextMenuStrip.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = text)
    End Function

    ' Clicks the item of the window's right-click menu that shows this text.
    Public Sub Choose(item As String, ParamArray dialogs() As Action(Of Form))
        Answer(Sub() MenuItem(item).PerformClick(), dialogs)
    End Sub

    ' Runs the action, answering each dialog it opens with the next of dialogs; fails on one too many or too few.
    Public Sub Answer(action As Action, ParamArray dialogs() As Action(Of Form))
        For Each d In dialogs
            Answers.Enqueue(d)
        Next
        Unanswered = Nothing
        Failure = Nothing
        Using timer As New Timer With {.Interval = 20}
            AddHandler timer.Tick, AddressOf AnswerTopDialog
            timer.Start()
            action()
            Application.DoEvents()
        End Using
        If Failure IsNot Nothing Then ExceptionDispatchInfo.Capture(Failure).Throw()
        Assert.Null(Unanswered)
        Assert.Empty(Answers)
    End Sub

    ' An answer runs after the tick that found its dialog, so that a dialog it opens is answered too.
    Private Sub AnswerTopDialog(sender As Object, e As EventArgs)
        Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso TypeOf f IsNot TELVOLIX)
        If dialog Is Nothing OrElse Answering Then Exit Sub
        If dialog.GetType().Name = "MessageBoxForm" Then
            Messages.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)))
        End If
        If Answers.Count = 0 Then
            Unanswered = dialog.Text
            dialog.Close()
        Else
            Dim answer = Answers.Dequeue()
            Answering = True
            dialog.BeginInvoke(Sub()
                                   Answering = False
                                   Try
                                       answer(dialog)
                                   Catch ex As Exception
                                       Failure = If(Failure, ex)
                                   End Try
                               End Sub)
        End If
    End Sub

    ' Answers of a user
    Public Shared Function Enter(text As String) As Action(Of Form)
        Return Sub(dialog)
                   Assert.IsType(Of LoginCheck)(dialog)
                   Field(dialog, "txtPasswd").Text = text
                   Click(dialog, "btnOK")
               End Sub
    End Function

    Public Shared Function Press(button As DialogResult) As Action(Of Form)
        Return Sub(dialog)
                   Assert.Equal("MessageBoxForm", dialog.GetType().Name)
                   dialog.DialogResult = button
               End Sub
    End Function

    Public Shared ReadOnly OK As Action(Of Form) = Press(DialogResult.OK)

    Public Shared Function Field(dialog As Form, name As String) As Control
        Return dialog.Controls.Find(name, True).Single()
    End Function

    Public Shared Sub Click(dialog As Form, name As String)
        CType(Field(dialog, name), Button).PerformClick()
    End Sub

    ' Raises a protected event of a control, as a double-click or a key does.
    Public Shared Sub Raise(control As Control, method As String, e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub
End Class

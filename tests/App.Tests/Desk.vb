Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading

''' <summary>
''' What the tests need to drive Text Portal's windows as a user would, under Mono and Xvfb.
''' </summary>
Module Desk

    ''' <summary>
    ''' Makes a new empty folder the current directory, where the program keeps its .sms files.
    ''' </summary>
    Function NewWorkFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Directory.SetCurrentDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Lets the window handle its events until the condition holds, for ten seconds at most.
    ''' </summary>
    Function PumpUntil(ByVal condition As Func(Of Boolean)) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(10)
        While Not condition() And DateTime.Now < deadline
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return condition()
    End Function

    ''' <summary>
    ''' Runs work while a timer answers each dialog that opens: a message box's text is kept and
    ''' its button pressed; each other dialog, as it comes to the top, gets the next step.
    ''' </summary>
    Function Answering(ByVal work As Action, ByVal ParamArray steps As Action(Of Form)()) As List(Of String)
        Dim said As New List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(steps)
        Dim current As Form = Nothing
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible And f.Modal And f.DialogResult = DialogResult.None)
                                   If top Is Nothing Or top Is current Then Return
                                   current = top
                                   If top.GetType().Name = "MessageBoxForm" Then
                                       said.Add(Field(top, "msgbox_text"))
                                       top.BeginInvoke(New Action(AddressOf CType(Field(top, "buttons"), Button())(0).PerformClick))
                                   ElseIf pending.Count > 0 Then
                                       Dim [step] As Action(Of Form) = pending.Dequeue()
                                       top.BeginInvoke(New Action(Sub() [step](top)))
                                   End If
                               End Sub
        timer.Start()
        work()
        timer.Stop()
        Return said
    End Function

    Private Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    ''' <summary>
    ''' Stands where www.textportal.example would be: the browser's proxy points here, each request
    ''' line is kept and a short page answers it.
    ''' </summary>
    Class Site
        Public ReadOnly Requests As New Concurrent.ConcurrentQueue(Of String)
        Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)

        Sub New()
            listener.Start()
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port)
            Dim serving As New Thread(AddressOf Serve) With {.IsBackground = True}
            serving.Start()
        End Sub

        Private Sub Serve()
            Do
                Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(stream)
                    Dim url As String = reader.ReadLine().Split(" "c)(1)
                    While reader.ReadLine() <> ""
                    End While
                    Requests.Enqueue(url)
                    Dim reply As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: text/html" & vbCrLf & vbCrLf & "<p>Page of " & url & "</p>")
                    stream.Write(reply, 0, reply.Length)
                End Using
            Loop
        End Sub
    End Class

End Module

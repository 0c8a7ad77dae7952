Imports System.Reflection
Imports FendaNix

''' <summary>
''' Starts the program once, as its start command does (the application class opens Form1), and
''' works its window as a user would: clicks on the UI thread, with every modal window that opens
''' meanwhile answered in turn.
''' </summary>
Public Module Ui
    Public ReadOnly Messages As New List(Of String)

    Public ReadOnly Property Main As Form1
        Get
            If Form1.f Is Nothing OrElse Not Form1.f.IsHandleCreated Then
                Dim start As New Thread(
                    Sub()
                        Dim app = GetType(Form1).Assembly.GetType("FendaNix.My.MyApplication")
                        app.GetMethod("Main", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Nothing, {New String() {}})
                    End Sub)
                start.SetApartmentState(ApartmentState.STA)
                start.IsBackground = True
                start.Start()
                Dim until = DateTime.Now.AddSeconds(60)
                While (Form1.f Is Nothing OrElse Not Form1.f.IsHandleCreated OrElse Not Form1.f.Visible) And DateTime.Now < until
                    Thread.Sleep(100)
                End While
                Thread.Sleep(500)
            End If
            Return Form1.f
        End Get
    End Property

    Public Function OnUi(Of T)(work As Func(Of T)) As T
        Return CType(Main.Invoke(work), T)
    End Function

    Public Sub OnUi(work As Action)
        Main.Invoke(work)
    End Sub

    Public Function Find(name As String) As Control
        Return Main.Controls.Find(name, True)(0)
    End Function

    ''' <summary>A tool strip, menu or status item, by name.</summary>
    Public Function Item(name As String) As ToolStripItem
        For Each strip In {"ToolStrip1", "ToolStrip2", "MenuStrip1", "StatusStrip1"}
            Dim found = Find(strip, CType(Find(strip), ToolStrip).Items, name)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Function Find(strip As String, items As ToolStripItemCollection, name As String) As ToolStripItem
        For Each i As ToolStripItem In items
            If i.Name = name Then Return i
            Dim menu = TryCast(i, ToolStripMenuItem)
            If menu IsNot Nothing Then
                Dim found = Find(strip, menu.DropDownItems, name)
                If found IsNot Nothing Then Return found
            End If
        Next
        Return Nothing
    End Function

    Public Function Text(name As String) As String
        Return OnUi(Function() If(Item(name) IsNot Nothing, Item(name).Text, Find(name).Text))
    End Function

    ''' <summary>
    ''' Clicks the named control or item and waits until the click has been handled. Each window
    ''' that opens meanwhile takes the next answer: a button's text, a file name for a file
    ''' dialog, or an Action(Of Form) that works the window itself. The text of each message box
    ''' goes into Messages.
    ''' </summary>
    Public Sub Click(name As String, ParamArray answers() As Object)
        Run(Sub()
                If Item(name) IsNot Nothing Then
                    Item(name).PerformClick()
                Else
                    Dim c = Find(name)
                    If TypeOf c Is Button Then CType(c, Button).PerformClick() Else c.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
                End If
            End Sub, answers)
    End Sub

    Public Sub Run(work As Action, ParamArray answers() As Object)
        Dim pending As New Queue(Of Object)(answers)
        Dim done = Main.BeginInvoke(work)
        Dim until = DateTime.Now.AddSeconds(120)
        While Not done.AsyncWaitHandle.WaitOne(100) And DateTime.Now < until
            OnUi(Sub() Answer(pending))
        End While
        Main.EndInvoke(done)
    End Sub

    Private Sub Answer(pending As Queue(Of Object))
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            If f Is Main OrElse Not f.Visible Then Continue For
            Dim answer As Object = If(pending.Count > 0, pending.Dequeue(), "OK")
            Dim message = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If message IsNot Nothing Then Messages.Add(CStr(message.GetValue(f)))
            Dim fileName = All(f).OfType(Of ComboBox).Where(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList And c.GetType() Is GetType(ComboBox)).ToArray()
            ' Answered after this call returns: an answer may open a modal window of its own.
            If TypeOf answer Is Action(Of Form) Then
                f.BeginInvoke(answer, f)
            ElseIf message Is Nothing AndAlso fileName.Length = 0 Then
                f.Close()
            Else
                If fileName.Length > 0 Then fileName(0).Text = CStr(answer)
                For Each b In All(f).OfType(Of Button)()
                    If b.Text.Replace("&", "") = CStr(answer) Or (fileName.Length > 0 And (b.Text.Contains("Save") Or b.Text.Contains("Open"))) Then
                        f.BeginInvoke(New Action(AddressOf b.PerformClick))
                        Exit For
                    End If
                Next
            End If
            Exit For
        Next
    End Sub

    Public Function All(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    Public Sub SelectTab(index As Integer)
        OnUi(Sub() CType(Find("TabControl1"), TabControl).SelectedIndex = index)
    End Sub

    ''' <summary>Picks the controller stand-in: a search, then a click on its row.</summary>
    Public Sub PickController()
        Click("btnSearch")
        OnUi(Sub()
                 Dim list = CType(Find("lstUDPSearch"), ListView)
                 list.Items(0).Selected = True
             End Sub)
        Click("lstUDPSearch")
    End Sub
End Module

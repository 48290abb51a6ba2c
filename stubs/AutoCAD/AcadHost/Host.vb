' Stands in for AutoCAD itself as the program a plug-in runs in. It loads the plug-in assembly named on its command
' line (GALTEVAN.v8.dll), creates its IExtensionApplication classes and calls Initialize, then takes typed lines from
' standard input (the keyboard, or a file given with <) and runs each on the Windows Forms thread while the message
' loop runs, so the plug-in's modeless windows stay alive:
'   <command>               a CommandMethod of the plug-in, by its command name (GALVIREX, LORRARIO)
'   <answer>                the lines after one that asks for points or objects answer its prompts (EditorInput.vb)
'   DUMP                    prints the drawing: layers, blocks, block references with attributes and handles
'   OPEN <file>             reads a drawing text (format in DrawingText.vb) into the drawing
'   SETVAR <name> <value>   sets a system variable: PROGRAM (prjwrksp: the workspace program), VIEWDIR (x,y,z)
'   CLICK <control>         clicks a button or menu item of an open window, by its name or caption (what the mouse would do)
'   PICK <list> <item>      selects the item with that text in a list box of an open window
'   WAIT <milliseconds>     lets the windows run that long before the next line
'   QUIT                    calls Terminate and ends; so does the end of the input
' It prints what reaches it: SendStringToExecute strings, acedCmd calls, prompts and messages, windows shown and hidden.
Imports System.Collections.Concurrent
Imports System.Reflection
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports AcApp = Autodesk.AutoCAD.ApplicationServices.Core.Application

Public Module Host
    ''' <summary>The typed lines not yet taken; commands and prompts take them in turn.</summary>
    Public ReadOnly Lines As New BlockingCollection(Of String)
    Private ReadOnly commands As New Dictionary(Of String, MethodInfo)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly instances As New Dictionary(Of Type, Object)
    Private ReadOnly plugins As New List(Of IExtensionApplication)
    Private shown As New List(Of Form)
    Private ReadOnly echo As Boolean = Console.IsInputRedirected
    Private resumeAt As Date
    Private ReadOnly runner As New Control()
    Private posted As Boolean
    Private ReadOnly defaultIcon As Icon = New Form().Icon

    <STAThread>
    Public Sub Main(args As String())
        If args.Length <> 1 Then
            Console.WriteLine("usage: mono AcadHost.exe <plug-in.dll>   (commands typed on standard input)")
            Return
        End If
        Load(args(0))
        Dim reader As New Threading.Thread(
            Sub()
                Dim line = Console.ReadLine()
                Do While line IsNot Nothing
                    Lines.Add(line)
                    line = Console.ReadLine()
                Loop
                Lines.CompleteAdding()
            End Sub) With {.IsBackground = True}
        reader.Start()
        runner.CreateControl()
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, AddressOf Tick
        timer.Start()
        Application.Run()
    End Sub

    ''' <summary>Loads the plug-in, runs its Initialize and learns its command names.</summary>
    Public Sub Load(path As String)
        Dim plugin = Assembly.LoadFrom(IO.Path.GetFullPath(path))
        Console.WriteLine("Loaded " & plugin.GetName().Name)
        Editor.Input = AddressOf NextAnswer
        For Each t In plugin.GetTypes()
            If GetType(IExtensionApplication).IsAssignableFrom(t) AndAlso t.IsClass AndAlso Not t.IsAbstract Then
                Dim app = DirectCast(Activator.CreateInstance(t), IExtensionApplication)
                app.Initialize()
                plugins.Add(app)
                Console.WriteLine("Initialize: " & t.FullName)
            End If
            For Each m In t.GetMethods()
                For Each a In m.GetCustomAttributes(Of CommandMethodAttribute)()
                    commands(a.CommandName) = m
                Next
            Next
        Next
        Console.WriteLine("Commands: " & String.Join(" ", commands.Keys))
    End Sub

    ''' <summary>Takes the next line once the last one has started. It runs posted, after this tick, so that a window
    ''' it opens as a dialog leaves the timer free to take the lines that answer it.</summary>
    Private Sub Tick(sender As Object, e As EventArgs)
        ReportWindows()
        Dim line As String = Nothing
        If posted OrElse Date.Now < resumeAt Then Return
        If Lines.TryTake(line) Then
            If echo Then Console.WriteLine("Command: " & line)
            posted = True
            runner.BeginInvoke(New Action(Sub()
                                              posted = False
                                              Execute(line)
                                          End Sub))
        ElseIf Lines.IsCompleted Then
            Quit()
        End If
    End Sub

    ''' <summary>Runs one typed line: a host command or a command of the plug-in.</summary>
    Public Sub Execute(line As String)
        Dim w = line.Trim().Split({" "c}, 2, StringSplitOptions.RemoveEmptyEntries)
        If w.Length = 0 Then Return
        Dim arg = If(w.Length > 1, w(1).Trim(), "")
        Dim db = AcApp.DocumentManager.MdiActiveDocument.Database
        Try
            Select Case w(0).ToUpperInvariant()
                Case "QUIT"
                    Quit()
                Case "DUMP"
                    DrawingText.Write(db, Console.Out)
                Case "OPEN"
                    db.ReadDwgFile(arg, FileOpenMode.OpenForReadAndAllShare, True, "")
                Case "SETVAR"
                    Dim v = arg.Split({" "c}, 2)
                    AcApp.SetSystemVariable(v(0), v(1))
                Case "WAIT"
                    resumeAt = Date.Now.AddMilliseconds(CInt(arg))
                Case "CLICK"
                    ' The newest window first, its menu items before its buttons.
                    For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).Reverse().ToArray()
                        Dim item = MenuItems(f).FirstOrDefault(Function(x) Same(x.Name, arg) OrElse Same(x.Text, arg))
                        If item IsNot Nothing Then item.PerformClick() : Return
                        Dim button = Controls(f).OfType(Of Button)().FirstOrDefault(Function(x) Same(x.Name, arg) OrElse Same(x.Text, arg))
                        If button Is Nothing Then Continue For
                        If Not button.Enabled Then Console.WriteLine(arg & " is disabled.")
                        button.PerformClick() : Return
                    Next
                    Throw New ArgumentException("no control " & arg & " in an open window")
                Case "PICK"
                    Dim v = arg.Split({" "c}, 2)
                    Dim list = DirectCast(Find(v(0)), ListBox), i = list.FindStringExact(v(1))
                    If i < 0 Then Throw New ArgumentException("no item " & v(1) & " in " & v(0))
                    list.SetSelected(i, True)
                Case Else
                    Dim m As MethodInfo = Nothing
                    If Not commands.TryGetValue(w(0), m) Then
                        Console.WriteLine("Unknown command """ & w(0).ToUpperInvariant() & """.")
                    ElseIf m.IsStatic Then
                        m.Invoke(Nothing, Nothing)
                    Else
                        If Not instances.ContainsKey(m.DeclaringType) Then instances(m.DeclaringType) = Activator.CreateInstance(m.DeclaringType)
                        m.Invoke(instances(m.DeclaringType), Nothing)
                    End If
            End Select
        Catch ex As System.Exception
            Dim cause = If(TryCast(ex, TargetInvocationException)?.InnerException, ex)
            Console.WriteLine(w(0) & " failed: " & cause.GetType().Name & ": " & cause.Message)
        End Try
    End Sub

    ''' <summary>The control with this name or caption in the open windows, newest window first.</summary>
    Private Function Find(name As String) As Control
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).Reverse()
            Dim c = Controls(f).FirstOrDefault(Function(x) Same(x.Name, name) OrElse Same(x.Text, name))
            If c IsNot Nothing Then Return c
        Next
        Throw New ArgumentException("no control " & name & " in an open window")
    End Function

    ''' <summary>The menu items of a window.</summary>
    Private Function MenuItems(f As Form) As IEnumerable(Of ToolStripMenuItem)
        Dim all As Func(Of ToolStripItemCollection, IEnumerable(Of ToolStripMenuItem)) = Nothing
        all = Function(items) items.OfType(Of ToolStripMenuItem)().SelectMany(Function(x) {x}.Concat(all(x.DropDownItems)))
        Return Controls(f).OfType(Of MenuStrip)().SelectMany(Function(m) all(m.Items))
    End Function

    Private Function Same(a As String, b As String) As Boolean
        Return String.Equals(a.Replace("&", ""), b, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function Controls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Controls(x)))
    End Function

    ''' <summary>Prints each window shown or hidden since the last tick: its class, caption, icon (when it is not
    ''' the default one) and, for a message box (Mono's MessageBoxForm), its message.</summary>
    Private Sub ReportWindows()
        Dim visible = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
        For Each f In visible.Except(shown)
            Dim message = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)?.GetValue(f)
            Console.WriteLine("Window shown: " & f.GetType().Name & " """ & f.Text & """" &
                              If(f.Icon Is defaultIcon, "", " icon " & f.Icon.Width & "x" & f.Icon.Height) &
                              If(message Is Nothing, "", ": " & message.ToString().Replace(vbCr, "\r").Replace(vbLf, "\n")))
        Next
        For Each f In shown.Except(visible)
            Console.WriteLine("Window hidden: " & f.GetType().Name & " """ & f.Text & """")
        Next
        shown = visible
    End Sub

    Private Function NextAnswer() As String
        Dim line As String
        Try
            line = Lines.Take()
        Catch ex As InvalidOperationException
            Return Nothing
        End Try
        If echo Then Console.WriteLine(line)
        Return line
    End Function

    Private Sub Quit()
        For Each p In plugins
            p.Terminate()
        Next
        plugins.Clear()
        Application.Exit()
    End Sub
End Module

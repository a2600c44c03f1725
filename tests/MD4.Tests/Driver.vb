Imports System.Reflection

' The forms share one working folder and their default instances, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Drives the program's own forms, from a fresh working folder.</summary>
Public Module Driver

    Const ANY_MEMBER As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>Makes an empty working folder the current one, with these md4.ini lines if any.</summary>
    Public Function NewWorkFolder(ParamArray iniLines As String()) As String
        Dim folder = Path.Combine(Path.GetTempPath(), "md4-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        If iniLines.Length > 0 Then File.WriteAllLines("md4.ini", iniLines)
        Return folder
    End Function

    ''' <summary>Starts the main window on a folder of waterfalls, with these md4.ini lines besides.</summary>
    Public Function StartOn(waterfalls As String, ParamArray iniLines As String()) As Form1
        NewWorkFolder({"WATERFALL_DIR=" & waterfalls & "/"}.Concat(iniLines).ToArray())
        Return StartMainWindow()
    End Function

    ''' <summary>Makes the main window as the application framework does at start, and shows it.</summary>
    Public Function StartMainWindow() As Form1
        Global.MD4.My.MyProject.Forms.Form1 = Nothing
        Global.MD4.My.MyProject.Forms.Form2 = Nothing
        Global.MD4.My.MyProject.Forms.Setup = Nothing
        Dim app = Global.MD4.My.MyProject.Application
        Invoke(app, "OnCreateMainForm")
        Dim main As Form1 = app.GetType().GetProperty("MainForm", ANY_MEMBER).GetValue(app)
        main.Show()
        ' The tests tick the timer themselves.
        main.OneSecondTimer.Enabled = False
        Return main
    End Function

    ''' <summary>Calls a method that the tests can't reach, such as a control's OnClick.</summary>
    Public Function Invoke(target As Object, method As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(method, ANY_MEMBER).Invoke(target, args)
    End Function

    ''' <summary>A click on a control, through its Click event.</summary>
    Public Sub Click(control As Control)
        Invoke(control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Reads a field that the tests can't reach.</summary>
    Public Function Field(target As Object, name As String) As Object
        Return target.GetType().GetField(name, ANY_MEMBER).GetValue(target)
    End Function

    ''' <summary>Ticks of the main window's one-second timer; it grabs on the first and every ninth.</summary>
    Public Sub Tick(main As Form1, Optional times As Integer = 1)
        For i = 1 To times
            Invoke(main.OneSecondTimer, "OnTick", EventArgs.Empty)
            main.OneSecondTimer.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' Runs a job, answering each message box it shows with OK, and returns their texts (Mono's
    ''' message box holds its text in msgbox_text).
    ''' </summary>
    Public Function Answering(job As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                        texts.Add(Field(box, "msgbox_text"))
                        box.DialogResult = DialogResult.OK
                    Next
                End Sub
            closer.Start()
            job()
        End Using
        Return texts
    End Function

End Module

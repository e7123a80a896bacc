Imports System.Reflection
Imports System.Text
Imports Autodesk.AutoCAD.Interop.Common
Imports AcadApplication = Autodesk.AutoCAD.ApplicationServices.Application

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the plug-in as the stand-in host does: loaded by path, its commands typed, its prompts
''' answered at the command line and its dialogs filled in and clicked as a user would.
''' </summary>
Module TestHost
    ''' <summary>
    ''' A new support folder holding ez.ini with these lines, then the plug-in loaded from it.
    ''' </summary>
    Function LoadWithIni(ParamArray sLines() As String) As String
        Dim sDir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(sDir)
        File.WriteAllLines(Path.Combine(sDir, "ez.ini"), sLines)
        Environment.SetEnvironmentVariable("ACAD", sDir)
        Host.Load(GetType(EzCommands).Assembly.Location)
        Return sDir
    End Function

    ''' <summary>A drawing of the stand-in's text format made of these lines becomes the active one.</summary>
    Sub OpenDrawing(ParamArray sLines() As String)
        Dim sFile = Path.GetTempFileName()
        File.WriteAllLines(sFile, sLines)
        AcadApplication.DocumentManager.Open(sFile)
    End Sub

    Function Entities() As List(Of AcadEntity)
        Return AcadApplication.AcadApplication.ActiveDocument.ModelSpace.Cast(Of AcadEntity)().ToList()
    End Function

    Function Big5() As Encoding
        Return Encoding.GetEncoding("Big5")
    End Function

    ''' <summary>A user's click on a control, such as a picture box, that has no PerformClick.</summary>
    Sub UserClick(ByVal oControl As Control, Optional ByVal sEvent As String = "OnClick")
        GetType(Control).GetMethod(sEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oControl, {EventArgs.Empty})
    End Sub

    ''' <summary>The next dialog is a T, and action fills it in and clicks its buttons.</summary>
    Function Dialog(Of T As Form)(ByVal action As Action(Of T)) As Action(Of Form)
        Return Sub(f) action(Assert.IsType(Of T)(f))
    End Function

    ''' <summary>
    ''' Types sCommand at the host's prompt. sInput answers its prompts, and each dialog that opens
    ''' goes to the next of dialogs. Returns what the command line showed.
    ''' </summary>
    Function RunCommand(ByVal sCommand As String, ByVal sInput As String, ParamArray dialogs() As Action(Of Form)) As String
        Dim pending As New Queue(Of Action(Of Form))(dialogs)
        ' A form that a failed run left open is not one of this command's dialogs.
        Dim seen As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim failure As Exception = Nothing
        Dim output As New StringWriter()
        Dim console0 = Console.Out
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick,
            Sub()
                For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not seen.Contains(x)).ToList()
                    seen.Add(f)
                    f.BeginInvoke(Sub()
                                      Try
                                          If pending.Count = 0 Then Throw New Sdk.XunitException("unexpected dialog " & f.Text)
                                          pending.Dequeue()(f)
                                      Catch ex As Exception
                                          If failure Is Nothing Then failure = ex
                                          f.Close()
                                      End Try
                                  End Sub)
                Next
            End Sub
        Console.SetIn(New StringReader(sInput))
        Console.SetOut(output)
        timer.Start()
        Try
            Host.Run(sCommand)
        Finally
            timer.Stop()
            Console.SetOut(console0)
        End Try
        If failure IsNot Nothing Then Throw New Exception("in a dialog: " & failure.Message, failure)
        Assert.Empty(pending)
        Return output.ToString()
    End Function
End Module

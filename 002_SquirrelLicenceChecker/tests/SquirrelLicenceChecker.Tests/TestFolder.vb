Imports System.Runtime.CompilerServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Gives the tests a folder of their own: the program's save folder (the pictures folder) and its
''' user settings point into it, never into the user's. Forms run on the test's own thread.
''' </summary>
Friend Module TestFolder

    Private pRoot As String

    ''' <summary>
    ''' A new empty save folder; the program's start code picks it up through AppSettings2.
    ''' </summary>
    Friend Function NewSaveFolder() As String
        If pRoot Is Nothing Then
            pRoot = Path.Combine(Path.GetTempPath(), "squirrel-tests-" & Guid.NewGuid().ToString("N"))
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", pRoot)
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(pRoot, "data"))
        End If
        Dim folder As String = Path.Combine(pRoot, Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(pRoot, "user-dirs.dirs"), "XDG_PICTURES_DIR=""" & folder & """" & vbLf)
        Return folder
    End Function

    ''' <summary>
    ''' Answers the next modal dialog that opens (a message box or a form shown by the code under
    ''' test) with the given result, so that no dialog is left waiting.
    ''' </summary>
    Friend Sub AnswerNextDialog(ByVal result As DialogResult, Optional ByVal prepare As Action(Of Form) = Nothing)
        Dim known As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim timer As New Timer()
        timer.Interval = 100
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If Not known.Contains(f) AndAlso f.Visible AndAlso f.Modal Then
                                           timer.Stop()
                                           If prepare IsNot Nothing Then prepare(f)
                                           f.DialogResult = result
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

End Module

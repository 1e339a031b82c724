Imports System.IO.Compression
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a scratch home folder for each test, made zips, and a timer that answers
''' the modal dialogs and message boxes the program opens, so that no test blocks.
''' </summary>
Friend Module Harness
    Friend ReadOnly aMessages As New List(Of String)
    Friend sMsgBoxAnswer As String = "OK"
    Private ReadOnly aAnswers As New List(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    Private ReadOnly aAnswered As New HashSet(Of Form)
    <ThreadStatic> Private oTimer As Timer

    ''' <summary>
    ''' Starts each test with a database of its own in a new folder, set up as fMain's Load sets it
    ''' up, after the main window has loaded. The working folder stays <Documents>/ShowMatch2,
    ''' which the test run's settings put in a scratch HOME.
    ''' </summary>
    Friend Function NewHome(Optional lOpenDatabase As Boolean = True) As String
        aMessages.Clear()
        aAnswers.Clear()
        sMsgBoxAnswer = "OK"
        Global.ShowMatch2.My.MySettings.Default.sDbFileLocation = ""
        StartAnswering()
        MainForm()
        sDBFileLocation = Path.Combine(Path.GetTempPath(), "sm2-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDBFileLocation)
        dbClose()
        If lOpenDatabase Then
            lStatsAvailable = dbCreate()
            lSuperSnooperAvailable = DbSSInitialise()
            If lStatsAvailable Then dbAddNotes()
        End If
        Return sDBFileLocation
    End Function

    ''' <summary>The program's main window, loaded once as the program loads it, then hidden.</summary>
    Friend Function MainForm() As fMain
        Dim oMain As fMain = Global.ShowMatch2.My.MyProject.Forms.fMain
        oMain.Show()
        oMain.Hide()
        Return oMain
    End Function

    ''' <summary>Zips the named files of tests/data (the Display file dated dtDisplay) as sZipName.</summary>
    Friend Function MakeZip(sZipName As String, dtDisplay As Date, ParamArray aFiles() As String) As String
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "sm2-zip-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        For Each sFile As String In aFiles
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", sFile), Path.Combine(sDir, sFile))
            If sFile.StartsWith("Display") Then File.SetLastWriteTime(Path.Combine(sDir, sFile), dtDisplay)
        Next
        Dim sZip As String = Path.Combine(Path.GetTempPath(), "sm2-" & Guid.NewGuid().ToString("N"), sZipName)
        Directory.CreateDirectory(Path.GetDirectoryName(sZip))
        ZipFile.CreateFromDirectory(sDir, sZip)
        Return sZip
    End Function

    ''' <summary>The next open dialog of type T is handed to oAction, once.</summary>
    Friend Sub Answer(Of T As Form)(oAction As Action(Of T))
        aAnswers.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(Function(oForm) TypeOf oForm Is T, Sub(oForm) oAction(CType(oForm, T))))
    End Sub

    ''' <summary>The next file dialog gets sPath keyed into its name box, and Open.</summary>
    Friend Sub ChooseFile(sPath As String)
        aAnswers.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
            Function(oForm) oForm.GetType().Name = "DialogForm",
            Sub(oForm)
                oForm.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "").Text = sPath
                oForm.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
            End Sub))
    End Sub

    Friend Sub ClickOn(oControl As Control)
        CallPrivate(oControl, "OnClick", EventArgs.Empty)
    End Sub

    Friend Function CallPrivate(oTarget As Object, sName As String, ParamArray aArgs() As Object) As Object
        Dim oType As Type = oTarget.GetType()
        Do Until oType.GetMethod(sName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly) IsNot Nothing
            oType = oType.BaseType
        Loop
        Return oType.GetMethod(sName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).Invoke(oTarget, aArgs)
    End Function

    Private Sub StartAnswering()
        If oTimer IsNot Nothing Then Exit Sub
        oTimer = New Timer With {.Interval = 50}
        AddHandler oTimer.Tick, AddressOf AnswerOpenDialogs
        oTimer.Start()
    End Sub

    ''' <summary>
    ''' Each shown dialog is taken once. An answer may open further dialogs, which later ticks
    ''' answer in their turn.
    ''' </summary>
    Private Sub AnswerOpenDialogs(sender As Object, e As EventArgs)
        aAnswered.RemoveWhere(Function(oForm) Not oForm.Visible)
        For Each oForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not oForm.Visible OrElse Not oForm.Modal OrElse aAnswered.Contains(oForm) Then Continue For
            If oForm.GetType().Name = "MessageBoxForm" Then
                aAnswered.Add(oForm)
                aMessages.Add(oForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(oForm))
                Dim aButtons = oForm.Controls.OfType(Of Button)().ToList()
                Dim oButton = aButtons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = sMsgBoxAnswer)
                If oButton Is Nothing Then oButton = aButtons.First()
                oButton.PerformClick()
                Continue For
            End If
            Dim iAnswer As Integer = aAnswers.FindIndex(Function(a) a.Key(oForm))
            If iAnswer < 0 Then Continue For
            Dim oAction As Action(Of Form) = aAnswers(iAnswer).Value
            aAnswers.RemoveAt(iAnswer)
            aAnswered.Add(oForm)
            ' Run from the dialog's message loop, not inside this tick, so that the timer goes on
            ' ticking while an answer opens further dialogs.
            oForm.BeginInvoke(New MethodInvoker(Sub()
                                                    Try
                                                        oAction(oForm)
                                                    Catch ex As Exception
                                                        ' A failed answer is kept for the test to see, and its dialog closed.
                                                        aMessages.Add("answer failed: " & ex.ToString())
                                                        oForm.DialogResult = DialogResult.Cancel
                                                    End Try
                                                End Sub))
        Next
    End Sub
End Module

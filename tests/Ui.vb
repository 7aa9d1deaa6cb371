''' <summary>
''' Drives the real forms the way a player does. Run starts a test on a UI thread of its own, in a
''' folder of its own holding the data files (the game reads and writes the current directory).
''' Answer queues what to do with a dialog once it is open: a timer on the UI thread looks for it,
''' inside the modal loops too. A MessageBox that nothing answers gets its first button (OK or
''' Yes). Every dialog that opens is kept in Shown.
''' </summary>
Public Module Ui
    Private Const Every As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic
    Private ReadOnly Answers As New List(Of KeyValuePair(Of String, Action(Of Form)))
    Private ReadOnly Handled As New HashSet(Of Form)
    Private Failure As Exception

    ''' <summary>Each dialog that opened, as "type|caption|message".</summary>
    Public ReadOnly Shown As New List(Of String)

    ''' <summary>The module that holds the game's data tables.</summary>
    Public ReadOnly Data As Type = GetType(frmMain).Assembly.GetType("WindowsApplication3.modGeneral")

    Public Sub Run(ByVal body As Action)
        Dim folder As String = Path.Combine(Path.GetTempPath(), "dc-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        For Each file As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.dat")
            IO.File.Copy(file, Path.Combine(folder, Path.GetFileName(file)))
        Next
        Environment.CurrentDirectory = folder
        Answers.Clear() : Handled.Clear() : Shown.Clear() : Failure = Nothing
        Dim worker As New Thread(Sub()
                                     AddHandler Application.ThreadException, AddressOf Failed
                                     Dim timer As New System.Windows.Forms.Timer With {.Interval = 30}
                                     AddHandler timer.Tick, AddressOf Look
                                     timer.Start()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         If Failure Is Nothing Then Failure = ex
                                     End Try
                                     timer.Dispose()
                                     For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                         f.Dispose()
                                     Next
                                     RemoveHandler Application.ThreadException, AddressOf Failed
                                 End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        If Not worker.Join(60000) Then
            worker.Abort()
            Throw New TimeoutException("Still open after: " & String.Join(" / ", Shown))
        End If
        If Failure IsNot Nothing Then Throw New Exception("Dialogs: " & String.Join(" / ", Shown), Failure)
    End Sub

    Private Sub Failed(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        If Failure Is Nothing Then Failure = e.Exception
    End Sub

    ''' <summary>Queues act for the next dialog whose type name or caption is key.</summary>
    Public Sub Answer(ByVal key As String, ByVal act As Action(Of Form))
        Answers.Add(New KeyValuePair(Of String, Action(Of Form))(key, act))
    End Sub

    ''' <summary>Whether an answer is still waiting for its dialog.</summary>
    Public Function Waiting() As Boolean
        Return Answers.Count > 0
    End Function

    Private Sub Look(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not f.Visible OrElse Handled.Contains(f) OrElse TypeOf f Is frmMain Then Continue For
            Dim isBox As Boolean = f.GetType().Name = "MessageBoxForm"
            Dim index As Integer = Answers.FindIndex(Function(a) a.Key = f.GetType().Name OrElse a.Key = f.Text)
            If index < 0 And Not isBox Then Continue For
            Handled.Add(f)
            Shown.Add(f.GetType().Name & "|" & f.Text & "|" & If(isBox, CStr(Part(f, "msgbox_text")), ""))
            If index >= 0 Then
                Dim act As Action(Of Form) = Answers(index).Value
                Answers.RemoveAt(index)
                act(f)
            Else
                Press(f, Nothing)
            End If
            ' The file dialogs show the same form again the next time.
            Handled.Remove(f)
        Next
    End Sub

    ''' <summary>Clicks a MessageBox's button with the given text, or its first button.</summary>
    Public Sub Press(ByVal box As Form, ByVal text As String)
        For Each b As Button In DirectCast(Part(box, "buttons"), Button())
            If b IsNot Nothing AndAlso (text Is Nothing OrElse b.Text.Replace("&", "") = text) Then
                b.PerformClick()
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>A control, field or data table of a form or module, found by name.</summary>
    Public Function Part(ByVal owner As Object, ByVal name As String) As Object
        Dim t As Type = If(TypeOf owner Is Type, DirectCast(owner, Type), owner.GetType())
        Dim target As Object = If(TypeOf owner Is Type, Nothing, owner)
        Do
            Dim p As PropertyInfo = t.GetProperty(name, Every Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return p.GetValue(target, Nothing)
            Dim f As FieldInfo = t.GetField(name, Every Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(target)
            t = t.BaseType
        Loop
    End Function

    Public Sub SetPart(ByVal owner As Object, ByVal name As String, ByVal value As Object)
        owner.GetType().GetField(name, Every).SetValue(owner, value)
    End Sub

    ''' <summary>One element of an array field.</summary>
    Public Function Item(ByVal owner As Object, ByVal name As String, ByVal ParamArray index() As Integer) As Object
        Return DirectCast(Part(owner, name), Array).GetValue(index)
    End Function

    Public Sub SetItem(ByVal owner As Object, ByVal name As String, ByVal value As Object, ByVal ParamArray index() As Integer)
        DirectCast(Part(owner, name), Array).SetValue(value, index)
    End Sub

    ''' <summary>Calls one of the form's own routines, as the game calls it.</summary>
    Public Function CallSub(ByVal owner As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        If TypeOf owner Is Type Then Return DirectCast(owner, Type).GetMethod(name, Every).Invoke(Nothing, args)
        Dim t As Type = owner.GetType()
        Do While t.GetMethod(name, Every Or BindingFlags.DeclaredOnly) Is Nothing
            t = t.BaseType
        Loop
        Return t.GetMethod(name, Every Or BindingFlags.DeclaredOnly).Invoke(owner, args)
    End Function

    Public Function Text(ByVal owner As Object, ByVal name As String) As String
        Return DirectCast(Part(owner, name), Control).Text
    End Function

    ''' <summary>Clicks a button, menu item or picture of a form.</summary>
    Public Sub Click(ByVal owner As Object, ByVal name As String)
        Dim c As Object = Part(owner, name)
        If TypeOf c Is MenuItem Then
            DirectCast(c, MenuItem).PerformClick()
        ElseIf TypeOf c Is Button Then
            DirectCast(c, Button).PerformClick()
        Else
            c.GetType().GetMethod("OnClick", Every).Invoke(c, New Object() {EventArgs.Empty})
        End If
    End Sub

    ''' <summary>Releases a key over a control, which is how the game reads its keys.</summary>
    Public Sub Key(ByVal owner As Object, ByVal name As String, ByVal keyData As Keys)
        Dim c As Object = Part(owner, name)
        c.GetType().GetMethod("OnKeyUp", Every).Invoke(c, New Object() {New KeyEventArgs(keyData)})
    End Sub

    ''' <summary>Lets the UI thread run until test holds, or five seconds pass.</summary>
    Public Function WaitFor(ByVal test As Func(Of Boolean)) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(5)
        Do Until test()
            If Date.Now > deadline Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>Answers frmNewGame with a name, "M" or "F", and a difficulty of 1 to 4.</summary>
    Public Sub AnswerNewGame(ByVal name As String, ByVal sex As String, ByVal difficulty As Integer)
        Answer("frmNewGame", Sub(f)
                                 DirectCast(Part(f, "txtName"), TextBox).Text = name
                                 DirectCast(Part(f, If(sex = "M", "radMale", "radFemale")), RadioButton).Checked = True
                                 DirectCast(Part(f, "cboDifficulty"), ComboBox).SelectedIndex = difficulty - 1
                                 Click(f, "btnOK")
                             End Sub)
    End Sub

    ''' <summary>Starts the program's main form: the title's New Game, then frmNewGame.</summary>
    Public Function NewGame(Optional ByVal name As String = "Tester", Optional ByVal sex As String = "M", Optional ByVal difficulty As Integer = 1) As frmMain
        Answer("Title", Sub(f) Click(f, "btnNewGame"))
        AnswerNewGame(name, sex, difficulty)
        Dim main As New frmMain
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' Puts the hero in the middle of the map, on open floor, empties every monster slot, then puts
    ''' the named monster from the data table at dx, dy from the hero, with the given hostility (1
    ''' friend, 3 foe) and life.
    ''' </summary>
    Public Sub OnlyMonster(ByVal main As frmMain, ByVal name As String, ByVal dx As Integer, ByVal dy As Integer, ByVal hostile As Integer, ByVal life As Integer)
        SetPart(main, "gintX", 50)
        SetPart(main, "gintY", 50)
        SetItem(main, "gintLevel", 1, 50, 50)
        CallSub(main, "LoadMap")
        Dim x As Integer = 50 + dx
        Dim y As Integer = 50 + dy
        Dim row As Integer = Array.IndexOf(DirectCast(Part(Data, "gstrDataMonsterName"), String()), name)
        For slot As Integer = 1 To 50
            SetItem(main, "gstrMonsterName", "", slot)
            SetItem(main, "gintMonsterX", 0, slot)
            SetItem(main, "gintMonsterY", 0, slot)
        Next
        For Each field As String In {"Dex", "MinDmg", "MaxDmg", "Def", "Block", "Range", "Abs", "Fire", "Ice", "Lit", "Pois", "Moves", "Exp", "Mana"}
            SetItem(main, "gintMonster" & field, Item(Data, "gintDataMonster" & field, row), 1)
        Next
        SetItem(main, "gstrMonsterName", name, 1)
        SetItem(main, "gstrMonsterSkill", "-", 1)
        SetItem(main, "gintMonsterHostile", hostile, 1)
        SetItem(main, "gintMonsterLife", life, 1)
        SetItem(main, "gintMonsterX", x, 1)
        SetItem(main, "gintMonsterY", y, 1)
        SetItem(main, "gintLevel", 1, x, y)
        CallSub(main, "UpdateUnitsMap")
        CallSub(main, "LoadUnitsOnMap")
    End Sub

    ''' <summary>
    ''' Answers the main form's open or save dialog: types the file name and presses its Open or
    ''' Save button, or presses Cancel when file is Nothing.
    ''' </summary>
    Public Sub AnswerFile(ByVal main As frmMain, ByVal dialog As String, ByVal file As String)
        ' Opens it in the test's folder: Mono's dialog starts in its last folder, else $HOME/Desktop, and refuses one that is gone.
        DirectCast(Part(main, dialog), FileDialog).InitialDirectory = Environment.CurrentDirectory
        Answer("DialogForm", Sub(f)
                                 Dim owner As Object = Part(main, dialog)
                                 If file Is Nothing Then
                                     DirectCast(Part(owner, "cancelButton"), Button).PerformClick()
                                 Else
                                     DirectCast(Part(owner, "fileNameComboBox"), ComboBox).Text = file
                                     CallSub(owner, "OnClickOpenSaveButton", Nothing, EventArgs.Empty)
                                 End If
                             End Sub)
    End Sub

    ''' <summary>Leaves the monster in slot 1 no absorption, defence, dexterity or block, so blows land in full.</summary>
    Public Sub Unarmoured(ByVal main As frmMain)
        For Each field As String In {"gintMonsterAbs", "gintMonsterDef", "gintMonsterDex", "gintMonsterBlock"}
            SetItem(main, field, 0, 1)
        Next
    End Sub

    ''' <summary>Runs this test assembly in a process of its own for a scenario that ends with End.</summary>
    Public Function Child(ByVal scenario As String) As String
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WindowsApplication3.Tests.exe") & """ " & scenario) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(info)
            Dim output As String = p.StandardOutput.ReadToEnd()
            Assert.True(p.WaitForExit(60000), output)
            Assert.Equal(0, p.ExitCode)
            Return output
        End Using
    End Function

End Module

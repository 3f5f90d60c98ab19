''' <summary>
''' The operator screens in the running program (RuntimeStartApp), on the sample with
''' the screens Main and Second of sample/PlantWatchScreens (pwGUI, pwVariable and pwLogic with the
''' charts they run, and the lamp images), read into it as Begin reads its own. Each step runs on
''' the program's thread as an operator's action would, through the handlers frmMainScreens.vb
''' joins to the screen objects; the main loop is stopped, and a cycle is the screen refresh of
''' the main-loop tick.
''' </summary>
<Collection("Runtime globals")>
Public Class ScreensTests
    Implements IDisposable

    ''' <summary>
    ''' Shared by every instance, so it is set only by the first test's constructor. It holds the
    ''' working folder that UseSampleConfig left, with the screen sample copied into it.
    ''' </summary>
    Private Shared workFolder As String
    Private ReadOnly frm As frmMain

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before each one. It starts the
    ''' program only the first time and leaves every test logged out, on Main, after one refresh.
    ''' </summary>
    Public Sub New()
        If MainForm Is Nothing Then Begin()
        frm = MainForm
        ' This is computed before workFolder is set. VB compares Nothing as an empty string, so on
        ' the first construction it is True and the copied sample gets read.
        Dim otherConfig As Boolean = Environment.CurrentDirectory <> workFolder
        If workFolder Is Nothing Then
            Dim cfg As String = SampleConfig.UseSampleConfig()
            For Each f In Directory.GetFiles(Path.Combine(RepositoryRoot(), "sample", "PlantWatchScreens"))
                File.Copy(f, Path.Combine(cfg, Path.GetFileName(f)), True)
            Next
            workFolder = Environment.CurrentDirectory
        End If
        ' Other classes in the "Runtime globals" collection may switch to their own configuration
        ' folder, so the sample folder is restored each time.
        Environment.CurrentDirectory = workFolder
        Ui(Sub()
               ' With the timer off, only Cycle refreshes the screen, so each test decides exactly
               ' when a cycle happens.
               frm.tmrMainLoop.Enabled = False
               ' Rereading only on a folder change keeps the configuration and its variables as
               ' they are between tests of this class. Tests therefore put back the variables they
               ' change.
               If otherConfig Then ReadInConfig()
               GraphicsSecurity_UserLoggedIn = False
               ScreenChange(CStr(GetScreenIndex("Main")))
               ' This first refresh builds the Main screen's controls, which Obj then looks up.
               frm.RefreshScreenObjects()
           End Sub)
    End Sub

    ''' <summary>
    ''' Runs after each test and undoes any login, any screen change and the screen built from this
    ''' sample.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui(Sub()
               GraphicsSecurity_UserLoggedIn = False
               GraphicsSecurity_CurrentUserIndex = 0
               ScreenChange(CStr(GetScreenIndex("Main")))
               intLastGUIIndex = 0   ' the next refresh builds the screen of the configuration read then
           End Sub)
    End Sub

    ''' <summary>
    ''' One cycle: the screen refresh that a main-loop tick would do.
    ''' </summary>
    Private Sub Cycle()
        Ui(Sub() frm.RefreshScreenObjects())
    End Sub

    ''' <summary>
    ''' Looks the control up by name on the current screen. ControlCollection returns Nothing for an
    ''' unknown name, so Obj also serves to check that an object is absent.
    ''' </summary>
    Private Function Obj(Of T As Control)(name As String) As T
        Return Ui(Function() DirectCast(frm.frameScreen.Controls(name), T))
    End Function

    Private Sub SetVar(name As String, value As String)
        Ui(Sub() SetVarRunTimeValue(GetVariableIndex(name), value, 0, 0))
    End Sub

    ''' <summary>
    ''' Calls the handler that frmMainScreens joins to buttons instead of a real click. The cycle
    ''' afterwards shows the result on screen.
    ''' </summary>
    Private Sub Click(name As String)
        Dim btn = Obj(Of Button)(name)
        Ui(Sub() frm.ScreenButton_Click(btn, EventArgs.Empty))
        Cycle()
    End Sub

    <Fact>
    Public Sub StartupScreenShowsEachObjectKindAsConfigured()
        Dim btn = Obj(Of Button)("btnReset")
        Assert.Equal(New Drawing.Rectangle(20, 80, 120, 40), btn.Bounds)
        Assert.Equal("Reset", btn.Text)
        Assert.Same(FontLarge, Obj(Of Label)("lblGreeting").Font)
        Assert.Equal(Drawing.ContentAlignment.MiddleCenter, Obj(Of Label)("lblTitle").TextAlign)
        Assert.Equal(Drawing.Color.Gray, Ui(Function() frm.frameScreen.BackColor))
        Assert.NotNull(Obj(Of Button)("btnSecure").BackgroundImage)
        Assert.NotNull(Obj(Of TextBox)("txtGreeting"))
        Assert.NotNull(Obj(Of PictureBox)("imgLamp"))
        Assert.NotNull(Obj(Of ComboBox)("cboColors"))
        Assert.Equal(3, Ui(Function() Obj(Of ListBox)("lstColors").Items.Count))
    End Sub

    <Fact>
    Public Sub EachCycleShowsTheVariables()
        SetVar("Greeting", "Good morning")
        SetVar("LabelColor", "Red")
        SetVar("Colors_2", "Yellow")
        Cycle()
        Assert.Equal("Good morning", Obj(Of Label)("lblGreeting").Text)
        Assert.Equal(Drawing.Color.Red, Obj(Of Label)("lblGreeting").ForeColor)
        Assert.Equal("Good morning", Obj(Of TextBox)("txtGreeting").Text)
        Assert.Equal("Yellow", Ui(Function() Obj(Of ListBox)("lstColors").Items(1)))
        Assert.Equal("Yellow", Ui(Function() Obj(Of ComboBox)("cboColors").Items(1)))
        ' Puts back the values the other tests expect, because the constructor does not reread
        ' variables.
        SetVar("LabelColor", "Black")
        SetVar("Colors_2", "Green")
    End Sub

    <Fact>
    Public Sub HideVariableHidesAndShowsTheObject()
        SetVar("HideLabel", "1")
        Cycle()
        Assert.False(Obj(Of Label)("lblGreeting").Visible)
        SetVar("HideLabel", "0")
        Cycle()
        Assert.True(Obj(Of Label)("lblGreeting").Visible)
    End Sub

    <Fact>
    Public Sub ImageShowsTheFileMappedToTheValue()
        ' Samples one pixel of the shown image. Value 1 gives a yellow lamp, 0 a black one.
        Dim pixel = Function() Ui(Function() DirectCast(Obj(Of PictureBox)("imgLamp").Image, Drawing.Bitmap).GetPixel(30, 30).ToArgb())
        SetVar("LampState", "1")
        Cycle()
        Assert.Equal(Drawing.Color.Yellow.ToArgb(), pixel())
        SetVar("LampState", "0")
        Cycle()
        Assert.Equal(Drawing.Color.Black.ToArgb(), pixel())
        ' 7 has no mapped file, so the image is cleared.
        SetVar("LampState", "7")
        Cycle()
        Assert.Null(Obj(Of PictureBox)("imgLamp").Image)
        SetVar("LampState", "0")
    End Sub

    <Fact>
    Public Sub ScreenChangeButtonReplacesTheObjects()
        Click("btnNext")
        Assert.Equal("Second", strCurrentGUIName)
        Assert.NotNull(Obj(Of Label)("lblSecond"))
        Assert.Null(Obj(Of Label)("lblGreeting"))
    End Sub

    <Fact>
    Public Sub ExecuteLogicAndSetToValueButtons()
        Click("btnRun")
        Assert.Equal("Run 1", VarValue("LastCommand"))
        SetVar("Greeting", "from the variable")
        Click("btnRunInput")
        Assert.Equal("from the variable", VarValue("LastCommand"))
        Click("btnReset")
        Assert.Equal("Pressed", VarValue("Greeting"))
    End Sub

    ''' <summary>
    ''' Enter commits the text box to its variable. With UseKeypad set, a click opens frmNumpad, and
    ''' its Enter writes the typed digits to the variable.
    ''' </summary>
    <Fact>
    Public Sub InputSetsItsVariableOnEnterAndOpensTheNumpad()
        Dim txt = Obj(Of TextBox)("txtGreeting")
        Ui(Sub()
               txt.Text = "42"
               frm.ScreenInput_KeyDown(txt, New KeyEventArgs(Keys.Enter))
           End Sub)
        Assert.Equal("42", VarValue("Greeting"))

        SetVar("UseKeypad", "1")
        Ui(Sub() frm.ScreenInput_Click(txt, EventArgs.Empty))
        SetVar("UseKeypad", "0")
        Dim pad = OpenForm(Of frmNumpad)()
        Ui(Sub()
               pad.cmdNumber7.PerformClick()
               pad.cmdEnter.PerformClick()
           End Sub)
        ' The text box shows the numpad's value only after a refresh.
        Cycle()
        Assert.Equal("7", VarValue("Greeting"))
        Assert.Equal("7", txt.Text)
    End Sub

    <Fact>
    Public Sub ListboxAndDropdownSelectionSetTheOutputVariable()
        SetVar("Colors_2", "Green")
        SetVar("Colors_3", "Blue")
        Cycle()
        ' Setting SelectedIndex raises the list box's selection event, so the variable is set with
        ' no explicit call.
        Ui(Sub() Obj(Of ListBox)("lstColors").SelectedIndex = 1)
        Assert.Equal("Green", VarValue("SelectedColor"))
        Dim cbo = Obj(Of ComboBox)("cboColors")
        Ui(Sub()
               cbo.SelectedIndex = 2
               ' SelectionChangeCommitted fires only on a user's choice, not on a SelectedIndex
               ' set in code, so the handler is called directly.
               frm.ScreenDropdown_SelectionChangeCommitted(cbo, EventArgs.Empty)
           End Sub)
        Assert.Equal("Blue", VarValue("DropdownChoice"))
    End Sub

    <Fact>
    Public Sub ObjectRefusesTheActionWithoutTheSecurityLevel()
        SetVar("Greeting", "before")
        Click("btnSecure")
        Assert.Equal("before", VarValue("Greeting"))
        ' Takes the last visible login form, as one may be left from an earlier test.
        Dim login = Ui(Function() Application.OpenForms.OfType(Of frmLogin)().Last(Function(l) l.Visible))
        Assert.Equal("Action Failed, No User is logged in", login.lblStatus.Text)
        Ui(Sub()
               login.Close()
               GraphicsSecurity_UserLoggedIn = True
               ' User index 1 has the level the button needs. Dispose logs out again.
               GraphicsSecurity_CurrentUserIndex = 1
           End Sub)
        Click("btnSecure")
        Assert.Equal("Supervisor was here", VarValue("Greeting"))
    End Sub

    <Fact>
    Public Sub WebPageObjectAndLoadWebPageCellNavigateTheBrowser()
        Dim visited As New List(Of String)
        ' Records every navigation, in order. Changing to Second loads its web page object, then
        ' the btnWeb chart loads another page.
        Ui(Sub() AddHandler frm.WebView21.NavigationStarting, Sub(s, e) visited.Add(e.Uri))
        Click("btnNext")
        Click("btnWeb")
        Assert.Equal({"http://localhost/plantwatch/second", "http://localhost/plantwatch/page"}, visited)
        Assert.True(Ui(Function() frm.WebView21.Visible))
    End Sub

End Class

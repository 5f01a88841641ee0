' Drives the real frmMain through its own controls and handlers. The tests stay in this one
' class so that xunit runs them one at a time.
Public Class FrmMainTests

    ''' <summary>
    ''' Location of the assembly that holds the sample types, handed to frmMain as the assembly to
    ''' inspect.
    ''' </summary>
    Private Shared ReadOnly SamplesPath As String = GetType(SampleObject).Assembly.Location

    Private Shared Function LoadedForm() As frmMain
        Dim form As New frmMain
        form.Show()
        ' Setting the text alone, with no button press, fills the type list, and the tests below
        ' rely on that.
        form.txtAssemblyPath.Text = SamplesPath
        Return form
    End Function

    ' Runs the action and hands each modal window it opens, in turn, to the next handler. A
    ' Forms timer ticks inside the modal loop.
    Private Shared Sub ActWithModals(ByVal act As Action, ByVal ParamArray handlers As Action(Of Form)())
        Dim handled As New List(Of Form)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' The last open form is the newest window. While no modal is up, that is frmMain,
                ' so the tick does nothing.
                Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                ' A window stays open across several ticks, so one that is already handled is
                ' skipped rather than passed to a second handler.
                If TypeOf top Is frmMain OrElse handled.Contains(top) Then Return
                handled.Add(top)
                ' Polling stops once the last expected window is claimed, and before its handler
                ' runs. With two handlers, the dialog gets handlers(0), and the message box gets
                ' handlers(1) and stops the timer.
                If handled.Count = handlers.Length Then timer.Stop()
                handlers(handled.Count - 1)(top)
            End Sub
        timer.Start()
        ' act blocks while each modal is open. The timer's ticks still run inside that modal loop.
        ' A window beyond the handlers given is never closed, so act would not return.
        act()
        ' Disposing also stops the timer when fewer windows appeared than handlers, for example
        ' when no message box is shown.
        timer.Dispose()
    End Sub

    ' The text of the message box that the action shows, or Nothing when none is shown.
    Private Shared Function MessageShownBy(ByVal act As Action) As String
        ' Stays Nothing when no window opens, because the handler then never runs.
        Dim message As String = Nothing
        ActWithModals(act, Sub(box)
                               message = MessageOf(box)
                               box.Close()
                           End Sub)
        Return message
    End Function

    ' Mono's message box keeps its text in a private field.
    Private Shared Function MessageOf(ByVal box As Form) As String
        ' GetField returns Nothing when the field is absent, so this throws on a runtime whose
        ' message box lacks it.
        Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
    End Function

    ' Saves an assembly whose one type derives from a type in an assembly that is never saved.
    Private Shared Function BrokenAssemblyPath() As String
        ' A fresh random folder keeps each call's saved files apart from earlier runs.
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim gone = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("Gone"), Emit.AssemblyBuilderAccess.Save, folder)
        ' GoneBase is baked so it can be a base type, but its assembly is never saved. Loading
        ' Broken.dll therefore cannot resolve the base of Derived.
        Dim goneType = gone.DefineDynamicModule("Gone", "Gone.dll").DefineType("GoneBase", TypeAttributes.Public).CreateType()
        Dim broken = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("Broken"), Emit.AssemblyBuilderAccess.Save, folder)
        broken.DefineDynamicModule("Broken", "Broken.dll").DefineType("Derived", TypeAttributes.Public, goneType).CreateType()
        broken.Save("Broken.dll")
        Return IO.Path.Combine(folder, "Broken.dll")
    End Function

    <Fact>
    Public Sub StartOpensMainForm()
        Dim shown As Form = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                timer.Stop()
                shown = Application.OpenForms(0)
                shown.Close()
            End Sub
        timer.Start()
        ' Invoke stays in the application's message loop until the tick closes the first open
        ' form, which lets the call return.
        GetType(frmMain).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        timer.Dispose()
        Assert.IsType(Of frmMain)(shown)
    End Sub

    <Fact>
    Public Sub TypedPathListsTypesExceptMyOnes()
        Using form = LoadedForm()
            Dim listed = form.lstSystemTypes.Items.Cast(Of String)()
            Assert.Contains(GetType(SampleObject).FullName, listed)
            Assert.DoesNotContain(GetType(Hidden.My.HiddenObject).FullName, listed)

            ' A selection made before the path changes must not leave the create button enabled
            ' once the list is cleared.
            form.lstSystemTypes.SelectedIndex = 0
            ' No handler wraps this step, so a message box here would block the test. A missing
            ' file has to empty the list without one.
            form.txtAssemblyPath.Text = SamplesPath & ".missing"
            Assert.Empty(form.lstSystemTypes.Items)
            Assert.False(form.lstSystemTypes.Enabled)
            Assert.False(form.btnCreateInstance.Enabled)

            ' A file that is no assembly, and one whose type needs an assembly that is not there.
            For Each path In {IO.Path.GetTempFileName(), BrokenAssemblyPath()}
                Assert.NotEmpty(MessageShownBy(Sub() form.txtAssemblyPath.Text = path))
                Assert.Empty(form.lstSystemTypes.Items)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub BrowseTakesChosenFileOrSaysNoneWasChosen()
        Using form As New frmMain
            form.Show()
            ActWithModals(AddressOf form.btnPickAssembly.PerformClick,
                Sub(dialog)
                    ' The path is typed into the dialog's focused control, and the dialog is then
                    ' accepted.
                    dialog.ActiveControl.Text = SamplesPath
                    dialog.AcceptButton.PerformClick()
                End Sub)
            Assert.Equal(SamplesPath, form.txtAssemblyPath.Text)
            Assert.Contains(GetType(SampleObject).FullName, form.lstSystemTypes.Items.Cast(Of String))

            Dim message As String = Nothing
            ' Closing the dialog without a choice is expected to bring up exactly one message box
            ' after it.
            ActWithModals(AddressOf form.btnPickAssembly.PerformClick,
                Sub(dialog) dialog.Close(),
                Sub(box)
                    message = MessageOf(box)
                    box.Close()
                End Sub)
            Assert.Equal("A valid Assembly was not specified.", message)
            ' A cancelled browse leaves the earlier path, and its list, in place.
            Assert.Equal(SamplesPath, form.txtAssemblyPath.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PickingTypeEnablesCreate()
        Using form = LoadedForm()
            Assert.False(form.btnCreateInstance.Enabled)
            form.lstSystemTypes.SelectedItem = GetType(SampleObject).FullName
            Assert.True(form.btnCreateInstance.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ReflectionRunsConstructorOrShowsItsError()
        Using form = LoadedForm()
            form.lstSystemTypes.SelectedItem = GetType(SampleObject).FullName
            ' Nothing means the constructor ran without any message box.
            Assert.Null(MessageShownBy(AddressOf form.btnCreateInstance.PerformClick))
            ' SelectedObject is typed Object, so Count and Name below are read through late
            ' binding.
            Dim made = form.PropertyGrid1.SelectedObject
            Assert.Equal(GetType(SampleObject).FullName, made.GetType().FullName)
            ' 7 and "made" come from SampleObject's property initializers, which run only in its
            ' constructor.
            Assert.Equal(7, made.Count)
            Assert.Equal("made", made.Name)

            form.lstSystemTypes.SelectedItem = GetType(ThrowingObject).FullName
            Assert.Equal("constructor refused", MessageShownBy(AddressOf form.btnCreateInstance.PerformClick))
            ' A failed create clears the grid even though an object was shown before.
            Assert.Null(form.PropertyGrid1.SelectedObject)

            form.lstSystemTypes.SelectedItem = GetType(NoDefaultConstructor).FullName
            Assert.NotEmpty(MessageShownBy(AddressOf form.btnCreateInstance.PerformClick))
            Assert.Null(form.PropertyGrid1.SelectedObject)
        End Using
    End Sub

    <Fact>
    Public Sub DeserializationSkipsConstructor()
        Using form = LoadedForm()
            form.radDeSerialization.Checked = True
            form.lstSystemTypes.SelectedItem = GetType(SampleObject).FullName
            form.btnCreateInstance.PerformClick()
            Dim made = form.PropertyGrid1.SelectedObject
            Assert.Equal(GetType(SampleObject).FullName, made.GetType().FullName)
            ' 0 and Nothing show that the initializers, and so the constructor, never ran in this
            ' mode.
            Assert.Equal(0, made.Count)
            Assert.Null(made.Name)
        End Using
    End Sub
End Class

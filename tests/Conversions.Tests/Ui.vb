Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as the program wires them: each test runs on its own STA thread,
''' starts on a fresh trial folder (SystemRoot), and reaches handlers through the controls' own
''' On... methods.
''' </summary>
Module Ui

    Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     Finally
                                         For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                             open.Dispose()
                                         Next
                                     End Try
                                 End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Function FreshTrial() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "conversions-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("SystemRoot", folder)
        Conversions.Form1.Time2Register = False
        Conversions.Form1.CloseAll = False
        Return folder
    End Function

    Function StartMain() As Conversions.Form1
        FreshTrial()
        Dim main As New Conversions.Form1
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Chooses both units, types the quantity and presses Enter in the main window.</summary>
    Sub Calculate(ByVal main As Conversions.Form1, ByVal unitIn As String, ByVal unitOut As String, ByVal qty As String)
        main.lbUnitsIn.SelectedItem = unitIn
        main.lbUnitsOut.SelectedItem = unitOut
        main.tbQtyIn.Text = qty
        Press(main, ChrW(13))
    End Sub

    Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    Sub Raise(ByVal target As Control, ByVal onMethod As String, ByVal args As EventArgs)
        Dim method As MethodInfo = target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {args.GetType()}, Nothing)
        method.Invoke(target, New Object() {args})
    End Sub

    ''' <summary>Raises KeyPress on the control and tells whether a handler swallowed the key.</summary>
    Function Press(ByVal target As Control, ByVal key As Char) As Boolean
        Dim args As New KeyPressEventArgs(key)
        Raise(target, "OnKeyPress", args)
        Return args.Handled
    End Function

    Sub KeyDown(ByVal target As Control, ByVal keyData As Keys)
        Raise(target, "OnKeyDown", New KeyEventArgs(keyData))
    End Sub

    Sub LeftClick(ByVal target As Control)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        Raise(target, "OnMouseDown", args)
        Raise(target, "OnMouseUp", args)
    End Sub

    ''' <summary>
    ''' Clicks a toolbar item where the toolbar draws it, with the mouse messages a real click sends,
    ''' so the toolbar's own mouse-down handling moves the focus as a click does.
    ''' </summary>
    Sub ClickToolbar(ByVal toolbar As DotNetWidgets.DotNetToolbar, ByVal item As DotNetWidgets.DotNetToolbarButtonItem)
        Dim bounds As Rectangle = CType(CallPrivate(toolbar, "ButtonRects"), Rectangle())(toolbar.Buttons.IndexOf(item))
        Dim where As New IntPtr((bounds.Y + bounds.Height \ 2) << 16 Or (bounds.X + bounds.Width \ 2))
        Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic)
        wndProc.Invoke(toolbar, New Object() {Message.Create(toolbar.Handle, &H201, New IntPtr(1), where)}) ' WM_LBUTTONDOWN
        wndProc.Invoke(toolbar, New Object() {Message.Create(toolbar.Handle, &H202, IntPtr.Zero, where)}) ' WM_LBUTTONUP
    End Sub

    ''' <summary>Runs handler from inside the modal loop once a dialog of type T is showing.</summary>
    Sub OnDialog(Of T As Form)(ByVal handler As Action(Of T), Optional ByVal besides As Form = Nothing)
        Dim poll As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler poll.Tick, Sub()
                                  Dim dialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(open) open IsNot besides)
                                  If dialog IsNot Nothing AndAlso dialog.Visible Then
                                      poll.Stop()
                                      handler(dialog)
                                  End If
                              End Sub
        poll.Start()
    End Sub

End Module

Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

' Runs test code on one thread, as the program runs its windows: My.Forms and the GL context
' belong to the thread that made them.
Public Module UIThread
    Private ReadOnly work As New BlockingCollection(Of Action)()
    Private ReadOnly worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each action As Action In work.GetConsumingEnumerable()
                                    action()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ' The main window as the program's start makes it.
    Public ReadOnly Property MainWindow() As Form1
        Get
            Return Global.U3Dbinread.My.MyProject.Forms.Form1
        End Get
    End Property

    ' Runs the action on the UI thread with the main window shown, and passes on what it throws.
    Public Sub OnUI(ByVal action As Action(Of Form1))
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             MainWindow.Show()
                             Application.DoEvents()
                             action(MainWindow)
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ' Calls a protected On... method of a control, a timer or a menu item, as a user's action
    ' would: the handler runs even where the control is on a hidden tab page.
    Public Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    Public Sub Click(ByVal target As Object)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ' Runs the action on the first window of type T other than the main one that opens, as a
    ' user would answer a dialog; under Mono a message box is such a window too.
    Public Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        Dim timer As New System.Windows.Forms.Timer() With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f IsNot MainWindow)
                                   If dialog Is Nothing OrElse Not dialog.Visible Then Return
                                   timer.Dispose()
                                   action(dialog)
                               End Sub
        timer.Start()
    End Sub

    ' Does the action and answers the message box that it shows, as a user would: gives the box's
    ' title, or Nothing where no box showed.
    Public Function TitleOfBoxShownBy(ByVal action As Action) As String
        Dim title As String = Nothing
        WhenShown(Of Form)(Sub(box)
                               title = box.Text
                               box.Close()
                           End Sub)
        action()
        Return title
    End Function

    ' Answers the program's file dialog, once it shows, as a user would: types the file name into
    ' its name box and presses Save or Open (Mono's dialog keeps both in fields of its own), then
    ' runs andThen, for a window that shows after the dialog.
    Public Sub ChooseFile(ByVal dialog As FileDialog, ByVal file As String, Optional ByVal andThen As Action = Nothing)
        Dim part As Func(Of String, Control) = Function(name) CType(GetType(FileDialog).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog), Control)
        Dim timer As New System.Windows.Forms.Timer() With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   If Not part("fileNameComboBox").Visible Then Return
                                   timer.Dispose()
                                   part("fileNameComboBox").Text = file
                                   Click(part("openSaveButton"))
                                   If andThen IsNot Nothing Then andThen()
                               End Sub
        timer.Start()
    End Sub

    ' A model of the given triangles (vertex numbers and texture slot) over these positions, one
    ' frame a list.
    Public Function MakeModel(ByVal frames As Vector()(), ByVal ParamArray tris As Triangle()) As Model
        Dim m As New Model()
        m.AllocVerts(CUInt(frames.Length), CUInt(frames(0).Length))
        For f As Integer = 0 To frames.Length - 1
            For v As Integer = 0 To frames(f).Length - 1
                m.SetVert(CUInt(f), CUInt(v), frames(f)(v))
            Next
        Next
        m.PolyList.AddRange(tris)
        Return m
    End Function

    Public Function Tri(ByVal v1 As UInteger, ByVal v2 As UInteger, ByVal v3 As UInteger, Optional ByVal slot As Byte = 0, Optional ByVal selected As Boolean = False) As Triangle
        Return New Triangle With {.Vert1 = v1, .Vert2 = v2, .Vert3 = v3, .TextureNum = slot, .IsSelected = selected}
    End Function

    Public Function TempDir() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "u3dtest_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function
End Module

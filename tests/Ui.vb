Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test steps on one UI thread with its own message loop, as the program's forms and their
''' default instances expect, and answers the modal windows that the steps open.
''' </summary>
Module Ui
    Private host As Control

    ''' <summary>Where the build put mELISA.exe (the test runner may load a shadow copy of it).</summary>
    Public ReadOnly ProgramFolder As String = IO.Path.GetDirectoryName(New Uri(GetType(Global.mELISA.Result).Assembly.CodeBase).LocalPath)

    Public Sub Run(ByVal steps As Action)
        If host Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim loopThread As New Thread(Sub()
                                             host = New Control()
                                             host.CreateControl()
                                             ready.Set()
                                             Application.Run()
                                         End Sub)
            loopThread.IsBackground = True
            loopThread.SetApartmentState(ApartmentState.STA)
            loopThread.Start()
            ready.WaitOne()
        End If
        Dim failure As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            steps()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>A new main window, shown as the program shows it at start, with a new layout dialog.</summary>
    Public Function Fresh() As Global.mELISA.Result
        Global.mELISA.My.MyProject.Forms.sample_info = Nothing
        Global.mELISA.My.MyProject.Forms.Result = Nothing
        Dim main = Global.mELISA.My.MyProject.Forms.Result
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' Runs steps while a timer answers each modal window they open: a message box is closed and
    ''' its text kept, any other window is handed to answer. Returns the message texts.
    ''' </summary>
    Public Function Answering(ByVal steps As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim said As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If dialog Is Nothing OrElse Not answered.Add(dialog) Then Return
                                   If dialog.GetType().Name = "MessageBoxForm" Then
                                       said.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)))
                                       dialog.DialogResult = DialogResult.OK
                                   Else
                                       answer(dialog)
                                   End If
                               End Sub
        timer.Start()
        Try
            steps()
        Finally
            timer.Dispose()
        End Try
        Return said
    End Function

    ''' <summary>Raises a control's event as a key press or click would, through its protected On... method.</summary>
    Public Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>Types path into a file dialog's name box and presses its Open or Save button.</summary>
    Public Sub Choose(ByVal dialog As FileDialog, ByVal path As String)
        Dim field = Function(name As String) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
        CType(field("fileNameComboBox"), ComboBox).Text = path
        CType(field("openSaveButton"), Button).PerformClick()
    End Sub
End Module

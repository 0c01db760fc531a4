Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Microsoft.Win32
Imports Cell_Phone_Image_Converter

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Starts the program as its users do and answers its dialogs. tests.runsettings keeps the registry
' and settings that they touch away from the user's own.
Friend Module TestSupport
    Friend Const TrialKey As String = "Software\Adobe\PDF Settings"
    Friend Const TrialValue As String = "{65B2E542-E491-4762-90DB-C18B1200A093}"

    ' A registry that has never seen the program.
    Friend Sub FreshRegistry()
        Registry.CurrentUser.DeleteSubKeyTree(TrialKey, False)
    End Sub

    ' Starts the program on a fresh registry; once Form1 shows, runs use on it and closes it.
    Friend Sub RunProgram(ByVal use As Action(Of Form1))
        FreshRegistry()
        StartProgram(Sub() WhenShown(Function(f) TypeOf f Is Form1,
                                     Sub(f)
                                         use(DirectCast(f, Form1))
                                         f.Close()
                                     End Sub))
    End Sub

    ' Starts the program through My.Application's Main on a thread of its own, as in a new process
    ' (My.Application and My.Forms are kept per thread), once answers has set up how its forms are answered.
    Friend Sub StartProgram(ByVal answers As Action)
        Dim failure As Exception = Nothing
        Dim program As New Thread(Sub()
                                      Try
                                          ' A failure in a handler ends the program and the test, not in a dialog.
                                          Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                                          answers()
                                          Cell_Phone_Image_Converter.My.MyApplication.Main(New String() {})
                                      Catch ex As Exception
                                          failure = ex
                                      End Try
                                  End Sub)
        program.SetApartmentState(ApartmentState.STA)
        program.Start()
        program.Join()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ' Answers the next form of this program's thread that shows and fits, as a user would: a Windows
    ' Forms timer finds it.
    Friend Sub WhenShown(ByVal fits As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If f.Visible AndAlso Not f.InvokeRequired AndAlso fits(f) Then
                        timer.Dispose()
                        answer(f)
                        Return
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    ' Answers the next dialog other than Form1 by clicking its button with that text.
    Friend Sub AnswerDialog(ByVal buttonText As String, Optional ByVal look As Action(Of Form) = Nothing)
        WhenShown(Function(f) Not TypeOf f Is Form1,
                  Sub(f)
                      If look IsNot Nothing Then look(f)
                      FindButton(f, buttonText).PerformClick()
                  End Sub)
    End Sub

    Private Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text = text Then Return DirectCast(c, Button)
            Dim found = FindButton(c, text)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function
End Module

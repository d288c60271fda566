Imports System.Reflection
Imports Windows_Installer_Command_Builder

' WinForms wants one thread at a time: the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Drives Main1 as the program does: shown, so Main1_Load runs, with the modal
''' forms it opens answered from a timer.</summary>
Friend Module Wizard

    ''' <summary>Set when the last Start saw the registration splash.</summary>
    Public RegistrationSplashShown As Boolean

    ''' <summary>Shows a new Main1 the way the program starts it. The Shared fields are cleared
    ''' first, as in a new process. The registration splash is closed with its OK button.</summary>
    Function Start() As Main1
        For Each field As FieldInfo In GetType(Main1).GetFields(BindingFlags.Public Or BindingFlags.Static)
            field.SetValue(Nothing, If(field.FieldType Is GetType(Boolean), CObj(False), Nothing))
        Next
        Dim form As New Main1()
        RegistrationSplashShown = False
        WhenShown(Of registrationsplash)(
            Sub(splash)
                RegistrationSplashShown = True
                splash.BtnOK.PerformClick()
            End Sub)
        form.Show()
        Return form
    End Function

    ''' <summary>Runs act on the next form of type T that opens, from a timer, so that a modal
    ''' form is answered while it waits.</summary>
    Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        WhenOpen(Function(open) TypeOf open Is T, Sub(open) act(DirectCast(open, T)))
    End Sub

    ''' <summary>Closes the next message box and hands back its text (Mono's message box keeps
    ''' it in the private field msgbox_text).</summary>
    Function AnswerMessage() As Func(Of String)
        Dim text As String = Nothing
        WhenOpen(Function(open) open.GetType().Name = "MessageBoxForm",
                 Sub(box)
                     text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                     box.Close()
                 End Sub)
        Return Function() text
    End Function

    Private Sub WhenOpen(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    If match(open) AndAlso open.Visible Then
                        timer.Stop()
                        timer.Dispose()
                        act(open)
                        Return
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    ''' <summary>Clicks each button in turn, as a user pages through the wizard.</summary>
    Sub Click(ParamArray buttons() As Button)
        For Each button As Button In buttons
            Assert.True(button.Visible AndAlso button.Enabled, button.Name & " cannot be clicked")
            button.PerformClick()
        Next
    End Sub

    ''' <summary>From the logging page through restart, display and properties to the finish
    ''' page.</summary>
    Sub ToFinish(ByVal form As Main1)
        Click(form.BtnNext4, form.BtnNext5, form.Btnnext3, form.btnnext7)
    End Sub

    ''' <summary>From the finish page back through the logging page to the page before it.</summary>
    Sub BackPastLogging(ByVal form As Main1)
        Click(form.btnback12, form.Btnback7, form.BtnBack3, form.btnBack5, form.BtnBack4)
    End Sub

End Module

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class

' Starts the program once, through its own Sub Main, on a thread of its own that then owns the
' program's windows. Nothing here touches the program before that thread does.
Public Class ProgramFixture
    Public Sub New()
        Dim shown As New ManualResetEvent(False)
        Dim program As New Thread(Sub() Ui.StartProgram(shown))
        program.SetApartmentState(ApartmentState.STA)
        program.IsBackground = True
        program.Start()
        shown.WaitOne()
    End Sub
End Class

Module Ui
    Private window As Form

    Sub StartProgram(ByVal shown As ManualResetEvent)
        window = ObjMDI
        AddHandler ObjMDI.Shown, Sub() shown.Set()
        MainModule.Main()
    End Sub

    ' Every step that touches a window runs on the program's thread.
    Sub Run(ByVal action As Action)
        window.Invoke(action)
    End Sub

    Sub ClickSave(ByVal form As Form)
        CType(form.Controls.Find("btnSave", True)(0), Button).PerformClick()
    End Sub

    ' Loads a new main window, as the program does at its next start.
    Sub LoadMainWindow()
        Run(Sub()
                Using restarted As New MDIParent1()
                    restarted.Show()
                End Using
            End Sub)
    End Sub

    Sub ForgetSaved(ByVal ParamArray names As String())
        For Each name As String In names
            Application.UserAppDataRegistry.DeleteValue(name, False)
        Next
    End Sub
End Module

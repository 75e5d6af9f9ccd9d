Imports System.Reflection

' Every test drives WinForms controls, so none may run beside another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers
    ''' <summary>A fresh folder of the test's own; ApplicationData points into one too.</summary>
    Function TempDir() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "valtedex-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>
    ''' Makes and shows the window as the program does, so ValteDex_Load runs. Load opens the
    ''' runner's own first argument as a session file, so the window is then emptied, and that
    ''' empty state is the baseline.
    ''' </summary>
    Function Started() As ValteDex
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", TempDir())
        Dim form As New ValteDex()
        form.Show()
        form.ClearAllFields(1)
        form.dataset1(False)
        Return form
    End Function

    Function CallPrivate(form As ValteDex, name As String, ParamArray args As Object()) As Object
        Return GetType(ValteDex).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, args)
    End Function

    Function Box(form As ValteDex, name As String) As TextBox
        Return CType(form.Memories.Controls(name), TextBox)
    End Function

    Sub AssertUnregistered(form As ValteDex)
        Assert.True(form.Register.Visible)
        Assert.True(form.Remove_ads.Visible)
        Assert.True(form.WebBrowser1.Visible)
        form.Tab.SelectedTab = form.PieChart
        Assert.True(form.NoPie.Visible)
    End Sub

    ''' <summary>
    ''' Runs action and answers each message box it opens with answer; returns how many opened.
    ''' </summary>
    Function Answering(answer As DialogResult, action As Action) As Integer
        Dim count As Integer = 0
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                           If open.GetType().Name = "MessageBoxForm" AndAlso open.DialogResult = DialogResult.None Then
                                               count += 1
                                               open.DialogResult = answer
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return count
    End Function
End Module

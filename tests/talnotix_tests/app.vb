Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One run of the program for all tests, started as frm_engine starts it, with Mono's registry in
''' a folder of its own and the dictionary files that the build puts beside the tests.
''' </summary>
Friend Module app
    Friend Const key_name As String = "Software\Wow6432Node\TALNOTIX40"
    Friend ReadOnly tools As String = Path.Combine(Path.GetTempPath(), "talnotix_tests_" & Process.GetCurrentProcess().Id)
    Private started As Boolean

    Friend ReadOnly Property forms As My.MyProject.MyForms
        Get
            Return My.MyProject.Forms
        End Get
    End Property

    Friend ReadOnly Property main As frm_main
        Get
            Return My.MyProject.Forms.frm_main
        End Get
    End Property

    ''' <summary>
    ''' Starts the program on the first call; every call then puts the first start's settings back.
    ''' </summary>
    Friend Sub start()
        If Not started Then
            started = True
            Directory.CreateDirectory(tools)
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(tools, "registry"))
            ' The key that every Windows has, and that load_firsttime writes to.
            Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").Close()
            ' An espeak-ng that writes down what it is given.
            File.WriteAllText(Path.Combine(tools, "espeak-ng"), "#!/bin/sh" & vbLf & "cat >> """ & tools & "/espeak-ng.log""" & vbLf)
            Process.Start("chmod", "+x " & tools & "/espeak-ng").WaitForExit()
            Environment.SetEnvironmentVariable("PATH", tools & ":" & Environment.GetEnvironmentVariable("PATH"))
            Dim bin As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
            mod_common.conn_string_dictionary = mod_common.conn_string_dictionary.Replace(Application.StartupPath, bin)
            mod_common.conn_string_index = mod_common.conn_string_index.Replace(Application.StartupPath, bin)
            mod_common.Conn = New OleDbConnection(mod_common.conn_string_dictionary)
            forms.frm_engine.Show()
        End If
        forms.frm_engine.create_first_registry()
        forms.frm_engine.load_firsttime()
        For Each window As Form In {forms.frm_main, forms.frm_main_tooltips, forms.frm_config, forms.frm_about}
            window.Hide()
        Next
        mod_common.is_frm_main_show = False
    End Sub

    ''' <summary>
    ''' A value stored in the settings key.
    ''' </summary>
    Friend Function stored(ByVal name As String) As Object
        Return Registry.LocalMachine.OpenSubKey(key_name).GetValue(name)
    End Function

    ''' <summary>
    ''' Raises a control's event through its protected On... method, as a user's action does.
    ''' </summary>
    Friend Sub raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Types the word into frm_main and presses Enter.
    ''' </summary>
    Friend Sub look_up(ByVal word As String)
        forms.frm_main.Show()
        forms.frm_main.Size = New Size(508, 500)
        forms.frm_main.txt_keyword.Text = word
        raise(forms.frm_main.txt_keyword, "OnKeyDown", New KeyEventArgs(Keys.Return))
    End Sub

    ''' <summary>
    ''' What the test's own program wrote down, waiting a little for it.
    ''' </summary>
    Friend Function tool_log(ByVal name As String) As String
        Dim log As String = Path.Combine(tools, name & ".log")
        For i As Integer = 1 To 50
            If File.Exists(log) Then Return File.ReadAllText(log)
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function
End Module

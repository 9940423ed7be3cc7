Imports System.CodeDom.Compiler
Imports System.IO

''' <summary>
''' The plug-in loader: compiles each plugin\*.vb beside the program once, on first use, creates
''' its IScript and hands it a DefaultHost.
''' </summary>
Module ScriptLoader

    ''' <summary>
    ''' Nothing until the first LoadScripts call; once filled it is never rebuilt, so plug-in files
    ''' added to the folder later are not picked up by this process.
    ''' </summary>
    Private scripts As List(Of Interfaces.IScript)
    ''' <summary>
    ''' Download worker threads call GetDownloadLink at the same time, so the first caller compiles
    ''' while the others wait here and then get the same list.
    ''' </summary>
    Private ReadOnly loadLock As New Object

    ''' <summary>
    ''' The list is assigned before it is filled, but only inside the lock, so no other thread can
    ''' see it half-built; after that it is only read.
    ''' </summary>
    Private Function LoadScripts() As List(Of Interfaces.IScript)
        SyncLock loadLock
            If scripts Is Nothing Then
                scripts = New List(Of Interfaces.IScript)
                Dim folder As String = Path.Combine(Application.StartupPath, "plugin")
                If Directory.Exists(folder) Then
                    ' Directory.GetFiles gives no guaranteed order, and this order decides which
                    ' plug-in GetDownloadLink asks first.
                    For Each file As String In Directory.GetFiles(folder, "*.vb")
                        Dim script As Interfaces.IScript = Compile(file)
                        ' A file that fails to compile or holds no IScript type is skipped without
                        ' a message.
                        If script IsNot Nothing Then scripts.Add(script)
                    Next
                End If
            End If
            Return scripts
        End SyncLock
    End Function

    Private Function Compile(ByVal file As String) As Interfaces.IScript
        ' Only System.dll and the assembly defining IScript are referenced, so a plug-in needing
        ' types from any other assembly fails to compile.
        Dim options As New CompilerParameters(New String() {"System.dll", GetType(Interfaces.IScript).Assembly.Location})
        options.GenerateInMemory = True
        Dim results As CompilerResults = New VBCodeProvider().CompileAssemblyFromFile(options, file)
        ' Warnings alone do not stop loading; any error drops the file.
        If results.Errors.HasErrors Then Return Nothing
        For Each type As Type In results.CompiledAssembly.GetTypes()
            ' Only the first concrete IScript type in each file is used, and it must have a public
            ' parameterless constructor.
            If GetType(Interfaces.IScript).IsAssignableFrom(type) AndAlso Not type.IsAbstract Then
                Dim script As Interfaces.IScript = CType(Activator.CreateInstance(type), Interfaces.IScript)
                ' Each plug-in gets its own host before it is ever asked for a link.
                script.Initialize(New DefaultHost)
                Return script
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Asks the plug-ins in turn; the first that returns a link wins. A plug-in that fails counts
    ''' as one that has no link.
    ''' </summary>
    Public Function GetDownloadLink(ByVal url As String, ByRef link As String, ByRef title As String) As Boolean
        For Each script As Interfaces.IScript In LoadScripts()
            Dim scriptLink As String = String.Empty, scriptTitle As String = String.Empty
            Try
                ' A plug-in signals no match by leaving the link empty; its title is not checked.
                script.getDownloadLink(url, scriptLink, scriptTitle)
            Catch ex As Exception
                ' Clears anything the plug-in assigned before throwing, so a partial link can't
                ' win.
                scriptLink = String.Empty
            End Try
            If scriptLink <> String.Empty Then
                link = scriptLink
                title = scriptTitle
                Return True
            End If
        Next
        ' On False, link and title keep whatever the caller passed in.
        Return False
    End Function

End Module

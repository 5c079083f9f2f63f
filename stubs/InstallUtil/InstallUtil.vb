' Stand-in for the install utility host (installutil) as the installer class expects it: Mono's installutil
' calls Install without an InstallContext, so the class's parameters never arrive. This host loads the
' assembly, creates each class marked <RunInstaller(True)>, hands it the /Name=value parameters in its
' Context with their values as given and calls Install, or Uninstall with /u.
' Use: mono InstallUtil.exe [/u] [/Name=value ...] Assembly.dll
Imports System.Collections
Imports System.ComponentModel
Imports System.Configuration.Install

Module InstallUtilHost
    Function Main(ByVal args() As String) As Integer
        Dim uninstall As Boolean = False
        Dim parameters As New List(Of String)
        Dim assemblyPath As String = Nothing
        For Each arg As String In args
            If arg = "/u" OrElse arg = "/uninstall" Then
                uninstall = True
            ElseIf arg.StartsWith("/") OrElse arg.StartsWith("-") Then
                parameters.Add(arg.Substring(1))
            Else
                assemblyPath = IO.Path.GetFullPath(arg)
            End If
        Next
        If assemblyPath Is Nothing Then
            Console.Error.WriteLine("Use: InstallUtil.exe [/u] [/Name=value ...] Assembly.dll")
            Return 2
        End If
        Dim done As Integer = 0
        For Each t As Type In Reflection.Assembly.LoadFrom(assemblyPath).GetTypes()
            Dim marks() As Object = t.GetCustomAttributes(GetType(RunInstallerAttribute), False)
            If Not t.IsSubclassOf(GetType(Installer)) OrElse marks.Length = 0 OrElse Not CType(marks(0), RunInstallerAttribute).RunInstaller Then Continue For
            Dim inst As Installer = CType(Activator.CreateInstance(t), Installer)
            ' Each value as given (Mono's own parsing lowercases values too); the keys stay case-insensitive.
            inst.Context = New InstallContext(Nothing, New String() {})
            For Each parameter As String In parameters
                Dim pair() As String = parameter.Split(New Char() {"="c}, 2)
                inst.Context.Parameters(pair(0)) = If(pair.Length = 2, pair(1), String.Empty)
            Next
            Try
                If uninstall Then
                    inst.Uninstall(Nothing)
                Else
                    inst.Install(New Hashtable())
                End If
                Console.WriteLine("{0} of {1} completed.", If(uninstall, "Uninstall", "Install"), t.FullName)
                done += 1
            Catch ex As Exception
                Console.Error.WriteLine("{0} of {1} failed: {2}", If(uninstall, "Uninstall", "Install"), t.FullName, ex.Message)
                Return 1
            End Try
        Next
        Return If(done > 0, 0, 1)
    End Function
End Module

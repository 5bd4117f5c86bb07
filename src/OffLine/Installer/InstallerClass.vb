' Runs during setup because of RunInstaller. Once the install is committed, it starts the
' installed application from the assembly's own folder and resets the "welcome" setting. Install,
' Commit and Rollback only defer to the base class.
Imports System.ComponentModel
Imports System.Configuration.Install
Imports System
Imports System.IO
Imports Microsoft.Win32
Imports System.Diagnostics.Process
Imports System.Reflection.Assembly
Imports Microsoft.VisualBasic.Interaction
Namespace OffLine.Installer
<RunInstaller(True)> Public Class InstallerClass
    Inherits System.Configuration.Install.Installer

#Region " Installer class constructor "

    Public Sub New()
        MyBase.New()
    End Sub
#End Region

    Private Sub MyInstaller_Committing(ByVal sender As Object, ByVal e As InstallEventArgs) Handles Me.Committing

    End Sub

    Private Sub MyInstaller_Committed(ByVal sender As Object, ByVal e As InstallEventArgs) Handles Me.Committed

        ' Any error is swallowed so that a failed launch or settings write does not fail the
        ' install.
        Try
            ' The working directory becomes the install folder before the application starts.
            Directory.SetCurrentDirectory(Path.GetDirectoryName(GetExecutingAssembly.Location))
            ' Start takes a file name, not a command line: the spaces need no quotes.
            Start(Path.Combine(Path.GetDirectoryName(GetExecutingAssembly.Location), "BRALALIX Drink Alarm.exe"))
            SaveSetting("BRALALIX", "General", "welcome", "")
        Catch
        End Try

    End Sub
    Public Overrides Sub Install(ByVal savedState As System.Collections.IDictionary)
        MyBase.Install(savedState)
    End Sub


    Public Overrides Sub Commit(ByVal savedState As System.Collections.IDictionary)
        MyBase.Commit(savedState)
    End Sub
    Public Overrides Sub Rollback(ByVal savedState As System.Collections.IDictionary)
        MyBase.Rollback(savedState)
    End Sub

End Class
End Namespace

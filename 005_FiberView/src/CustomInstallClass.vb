Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.IO

''' <summary>
''' Marked with RunInstaller(True) so the setup's custom actions create this class; the constructor
''' prepares the shared data folders and hooks the Committed event.
''' </summary>
<System.ComponentModel.RunInstaller(True)> _
Public Class CustomInstallClass
    Inherits System.Configuration.Install.Installer
#Region " Component Designer generated code "

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Supplies GroupBrandDir, the branded folder name placed between the common application data
    ''' folder and each product folder below it.
    ''' </summary>
    Dim BrandString As New FiberViewClassLib.clsBrandingStrings

    'Required by the Component Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    'Dispose overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Runs on each construction of the installer, before any install phase starts, so folders
        ' and permissions are set whenever the setup creates this object.
        CreateFoldersAndSetPermissions()
        AddHandler Me.Committed, _
        AddressOf Install_Committed
        AddHandler Me.AfterInstall, _
          AddressOf After_Install
    End Sub
    ''' <summary>
    ''' Builds every path from the common application data folder plus GroupBrandDir, which is
    ''' joined without a separator and so must begin with a backslash; for example C:\ProgramData
    ''' with \Group gives C:\ProgramData\Group\FiberView.
    ''' </summary>
    Private Sub CreateFoldersAndSetPermissions()
        Dim AppPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        Dim FVPath As String = AppPath & BrandString.GroupBrandDir & "\FiberView"
        Try
            ' CreateDirectory also creates missing parents and does nothing for a folder that
            ' already exists, so repeating the install raises no error.
            System.IO.Directory.CreateDirectory(AppPath & BrandString.GroupBrandDir)
            System.IO.Directory.CreateDirectory(FVPath)
            System.IO.Directory.CreateDirectory(FVPath & "\Logs")
            System.IO.Directory.CreateDirectory(FVPath & "\MCIF")
            System.IO.Directory.CreateDirectory(FVPath & "\ParameterSetData")
            System.IO.Directory.CreateDirectory(FVPath & "\ProcessCycles")
            System.IO.Directory.CreateDirectory(FVPath & "\PulseShapes")
            System.IO.Directory.CreateDirectory(FVPath & "\SimulationData")
            System.IO.Directory.CreateDirectory(FVPath & "\SoakTests")
            System.IO.Directory.CreateDirectory(FVPath & "\CycleTests")
            System.IO.Directory.CreateDirectory(FVPath & "\SWDL")
            System.IO.Directory.CreateDirectory(AppPath & BrandString.GroupBrandDir & "\ScanController")
            System.IO.Directory.CreateDirectory(AppPath & BrandString.GroupBrandDir & "\Process Vision")


        Catch e As Exception
            ' A failure skips the remaining creations but not the permission step below, which
            ' then fails as well for any folder that was not made.
            MessageBox.Show("1 or more FiberView directories could not be created! " & e.Message)
        End Try
        ' Each of the three top folders gets the same pair of Modify rules for the world group;
        ' FiberView's subfolders receive them by inheritance, not by their own calls. One Try
        ' covers all three, so an error on one skips those after it.
        Try


            'Gets the "Everyone"-group independent from language. http://support.microsoft.com/kb/243330
            Dim BuiltInAdmin As New SecurityIdentifier(WellKnownSidType.WorldSid, Nothing)
            ' Translating the SID gives the account name as this system spells it, which the rule
            ' constructors below take as a string.
            Dim ntAccount As NTAccount = CType(BuiltInAdmin.Translate(GetType(NTAccount)), NTAccount)
            Dim everyone As String = ntAccount.ToString()
            'FiberView files
            Dim FiberViewDirectory As New DirectoryInfo(FVPath)
            Dim FVath As DirectorySecurity = FiberViewDirectory.GetAccessControl()
            ' ContainerInherit with no propagation flags applies Modify to this folder and its
            ' subfolders; the next rule, ObjectInherit with InheritOnly, applies it only to files
            ' inside, so together they cover folder, subfolders and files.
            FVath.AddAccessRule(New FileSystemAccessRule(everyone, FileSystemRights.Modify, InheritanceFlags.ContainerInherit, PropagationFlags.None, AccessControlType.Allow))
            FVath.AddAccessRule(New FileSystemAccessRule(everyone, FileSystemRights.Modify, InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow))
            ' The added rules take effect only when the changed security object is written back
            ' here.
            FiberViewDirectory.SetAccessControl(FVath)

            'ScanController files
            Dim ScanControllerDirectory As New DirectoryInfo(AppPath & BrandString.GroupBrandDir & "\ScanController")
            Dim ScanControllerDirectoryPath As DirectorySecurity = ScanControllerDirectory.GetAccessControl()
            ScanControllerDirectoryPath.AddAccessRule(New FileSystemAccessRule(everyone, FileSystemRights.Modify, InheritanceFlags.ContainerInherit, PropagationFlags.None, AccessControlType.Allow))
            ScanControllerDirectoryPath.AddAccessRule(New FileSystemAccessRule(everyone, FileSystemRights.Modify, InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow))
            ScanControllerDirectory.SetAccessControl(ScanControllerDirectoryPath)

            'Process Vision files
            Dim LaserControlDirectory As New DirectoryInfo(AppPath & BrandString.GroupBrandDir & "\Process Vision")
            Dim LaserControlPath As DirectorySecurity = LaserControlDirectory.GetAccessControl()
            LaserControlPath.AddAccessRule(New FileSystemAccessRule(everyone, FileSystemRights.Modify, InheritanceFlags.ContainerInherit, PropagationFlags.None, AccessControlType.Allow))
            LaserControlPath.AddAccessRule(New FileSystemAccessRule(everyone, FileSystemRights.Modify, InheritanceFlags.ObjectInherit, PropagationFlags.InheritOnly, AccessControlType.Allow))
            LaserControlDirectory.SetAccessControl(LaserControlPath)

        Catch e As Exception
            MessageBox.Show("Setting directory security failed " & e.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles Committed. The file path is fixed under the Program Files folder, not read from the
    ''' install context; if the file is absent nothing happens, and any error is dropped without a
    ''' message so the commit still completes.
    ''' </summary>
    Private Sub Install_Committed(ByVal sender As Object, _
  ByVal e As InstallEventArgs)
        'delete the temp install status file
        Try
            Dim InstDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
            If FileIO.FileSystem.FileExists(InstDir & "\VALDANO-Laser\FiberView\FiberView.InstallState") Then
                FileIO.FileSystem.DeleteFile(InstDir & "\VALDANO-Laser\FiberView\FiberView.InstallState")
            End If
        Catch myerror As Exception

        End Try
    End Sub


    Private Sub After_Install(ByVal sender As Object, _
  ByVal e As InstallEventArgs)

    End Sub

End Class

Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.IO
Imports System.Xml
Imports System.Xml.Linq


''' <summary>
''' This installer is run after the AlsaLin installation was finished.
''' It adds the missing settings sections to the user configuration files
''' of AlsaLin so that the saved settings can be read.
''' </summary>
Public Class preInstaller

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs once setup finishes. Each AlsaLin user.config without a configSections block gets
    ''' one declaring the userSettings group, so its saved settings load again. Any exception ends
    ''' the pass and is ignored, so setup itself never fails here.
    ''' </summary>
    Private Sub preInstaller_AfterInstall(ByVal sender As System.Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.AfterInstall
        Try
            Dim appInfo As IO.DirectoryInfo
            appInfo = New IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.Temp)
            appInfo = appInfo.Parent
            ' Version 5 means Windows XP or Server 2003, where the company folder lies deeper
            ' below Temp's parent; later versions keep it directly under that parent.
            If My.Computer.Info.OSVersion.StartsWith("5") Then
                appInfo = appInfo.GetDirectories("Microsoft_Corporation", SearchOption.AllDirectories)(0)
            Else
                appInfo = appInfo.GetDirectories("Microsoft_Corporation", SearchOption.TopDirectoryOnly)(0)
            End If

            Dim appFolder As IO.DirectoryInfo() = appInfo.GetDirectories("AlsaLin*", SearchOption.AllDirectories)

            For Each folder As IO.DirectoryInfo In appFolder
                For Each file As IO.FileInfo In folder.GetFiles("user.config", SearchOption.AllDirectories)
                    Dim xml As XmlDocument
                    xml = New XmlDocument
                    xml.Load(file.FullName)
                    ' Files that already declare sections stay untouched, so running again changes
                    ' nothing.
                    If xml.SelectNodes("*/configSections").Count = 0 Then
                        Dim elem As XElement
                        Dim elem2 As XElement
                        elem = New XElement("sectionGroup")
                        elem.Add(New XAttribute("name", "userSettings"))
                        elem.Add(New XAttribute("type", "System.Configuration.UserSettingsGroup, System, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"))
                        elem2 = New XElement("section")
                        elem2.Add(New XAttribute("name", "FenneRix.My.MySettings"))
                        elem2.Add(New XAttribute("type", "System.Configuration.ClientSettingsSection, System, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"))
                        elem2.Add(New XAttribute("allowExeDefinition", "MachineToLocalUser"))
                        elem2.Add(New XAttribute("requirePermission", "false"))
                        elem.Add(elem2)
                        elem2 = New XElement("section")
                        ' Both names are declared so either settings section stored in the file is
                        ' recognized.
                        elem2.Add(New XAttribute("name", "FenneRix.MySettings"))
                        elem2.Add(New XAttribute("type", "System.Configuration.ClientSettingsSection, System, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"))
                        elem2.Add(New XAttribute("allowExeDefinition", "MachineToLocalUser"))
                        elem2.Add(New XAttribute("requirePermission", "false"))
                        elem.Add(elem2)
                        Dim node As XmlNode
                        node = xml.CreateNode(XmlNodeType.Element, "configSections", "")
                        node.InnerXml = elem.ToString
                        ' configSections must be the first child of the root element, or the
                        ' configuration system rejects the file.
                        xml.DocumentElement.InsertBefore(node, xml.DocumentElement.FirstChild)
                        xml.Save(file.FullName)
                    End If
                Next
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class

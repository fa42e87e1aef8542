Imports System
Imports System.Security.Permissions
Imports Ionic.Zip
Imports System.Runtime.InteropServices
Imports BrightIdeasSoftware


Partial Public Class DogSettings
  Inherits System.Windows.Forms.Form
#Region "Form1.Designer"

#End Region

  ''' <summary>
  ''' Windows Forms needs a single-threaded apartment. OLE drag and drop and the clipboard throw a
  ''' ThreadStateException on other threads, and the lists here rely on drag and drop.
  ''' </summary>
  <STAThread()> _
  Public Shared Sub Main()
    ' This has to run before any control is created, which means before the form is constructed on
    ' the next line. Controls created earlier keep the classic look.
    Application.EnableVisualStyles()
    ' The splash shows while the main window loads (InizializzaConnessioni writes its progress)
    ' and closes once the window is shown.
    My.Application.SplashScreen = New SplashScreen1
    My.Application.SplashScreen.Show()
    AddHandler My.Forms.DogSettings.Shown, Sub() My.Application.SplashScreen.Close()
    ' The default instance runs, the one the other forms address as DogSettings. This blocks
    ' until the form closes, and then Main returns and the process ends.
    Application.Run(My.Forms.DogSettings)
  End Sub
End Class

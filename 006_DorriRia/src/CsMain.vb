Imports System.Threading
Public Class CsMain


  ''' <summary>
  ''' Held in a shared field so the mutex stays referenced, and thus owned, while Application.Run is
  ''' running.
  ''' </summary>
  Private Shared Mutex As Mutex = Nothing
  <STAThread>
  Public Shared Sub Main()
    Console.WriteLine()

    ' get arguments string array
    Dim strArr() As String = Environment.GetCommandLineArgs()

    ' print out as comma delimited list
    Console.WriteLine("GetCommandLineArgs: {0}", String.Join(", ", strArr))


    ' Each mode uses its own fixed mutex name, allowing at most one running instance per mode; a
    ' second launch of the same mode simply exits.
    If GetCommandLineArgs.Contains("/About") Then

      Dim instanceOK As Boolean
      Mutex = New Mutex(True, "693AB2B7-CE14-42EC-9EDD-818241F2E756", instanceOK)
      If instanceOK Then
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(New CFAbout)
      End If
    Else
      Dim instanceOK As Boolean
      Mutex = New Mutex(True, "C4DD1C21-6D95-47E1-9C84-D99D342D92BD", instanceOK)
      If instanceOK Then
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(New CFLicence)
      End If
    End If
  End Sub
  ''' <summary>
  ''' Splits Command on single spaces, so "/About" must appear as an exact, case-sensitive whole
  ''' token.
  ''' </summary>
  Public Shared Function GetCommandLineArgs() As String()
    Dim SplitText As String = " "
    Return Command.Split(SplitText.ToCharArray)
  End Function

End Class

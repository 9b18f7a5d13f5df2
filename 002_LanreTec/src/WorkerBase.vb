'The Main programs and LanreTec subsys run in different
'threads.  This class provides a common base for the main
'program communications by wrapping the thread object and
'providing it with a consistent interface.  This module
'must be implemented for each thread, which involves nothing
' more than writing the new main procedure in the child class.

Public MustInherit Class WorkerBase

  Public ReadOnly WorkerThread As Threading.Thread
  Private _threadIsRunning As Boolean
  ''' <summary>
  ''' Thread.Start works once per thread object; a second call throws ThreadStateException.
  ''' </summary>
  Public Overridable Sub Start()
    WorkerThread.Start()
  End Sub 'start the thread

  Private Sub RunWorker()
    _threadIsRunning = True
    DoWork()
    _threadIsRunning = False
  End Sub 'wrapper for the Main procedure in the child object 

  ''' <summary>
  ''' The thread is created here but does not run until Start is called.
  ''' </summary>
  Public Sub New()
    WorkerThread = New Threading.Thread(AddressOf RunWorker)
    ' new Thread, instance of the object
  End Sub

  Protected MustOverride Sub DoWork()
  Public Overridable Sub [Stop]()
    WorkerThread.Abort()
  End Sub 'force the thread to stop immediately, only for emergencies

  Public Function IsRunning() As Boolean
    Return _threadIsRunning
  End Function

End Class

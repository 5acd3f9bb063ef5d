' Declares the calls expected of task processes (run, timeout callback, end) and of event
' watchers.
Option Strict On


Public Interface ITaskProcess

    Sub Run()
    Sub TimeOut(ByVal state As Object)
    Sub EndProcess()
End Interface

Public Interface IEventProcess
    Sub Init()
    Sub FireTrigger()
    Sub StartWatcher()
    Sub EndWatcher()
End Interface

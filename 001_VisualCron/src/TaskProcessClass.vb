Public Class TaskProcessClass

    Public Active As Boolean = True
    'Property som bestämer om denna process kan fortsätta.

    Public Job As JobClass
    'Job klass
    Public Task As TaskClass
    'Task klass
    Public PrevTask As TaskClass
    'Senaste Task klass
    Public VCProcess As VCTaskProcessClass

#Region "Methods"
    ''' <summary>
    ''' Job and Task must be set first. If either is Nothing, reading its Id throws
    ''' NullReferenceException. Each call replaces VCProcess with a new object.
    ''' </summary>
    Public Sub Init()
        VCProcess = New VCTaskProcessClass
        VCProcess.JobId = Job.Id
        VCProcess.TaskId = Task.Id
    End Sub

#End Region

End Class

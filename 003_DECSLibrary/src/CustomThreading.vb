Imports System.Threading

Public Class CustomThreading

    'extendable base class for thread objects
    Public MustInherit Class ThreadWrapperBase

        ''' <summary>
        ''' The thread is created with the object but not started; Start can run it only once.
        ''' </summary>
        Public ReadOnly Thread As Thread = New Thread(AddressOf StartTask)
        Private _IsCompleted As Boolean

        ''' <summary>	Constructor, thread isn't started.	</summary>
        Public Sub New()
            MyBase.New()
        End Sub


        ''' <summary>	Start worker thread.	</summary>
        Public Overridable Sub Start()
            Thread.Start()
        End Sub

        ''' <summary>	Stop worker thread.	</summary>
        Public Overridable Sub [Stop]()
            Thread.Abort()
        End Sub

        ''' <summary>	Derive this method with your task.	</summary>
        Protected MustOverride Sub DoTask()

        ''' <summary>	Returns True if the task is completed.	</summary>
        Public ReadOnly Property IsCompleted() As Boolean
            Get
                Return _IsCompleted
            End Get
        End Property


        ''' <summary>
        ''' IsCompleted becomes True only when DoTask returns normally; an exception or abort leaves
        ''' it False.
        ''' </summary>
        Private Sub StartTask()
            _IsCompleted = False
            DoTask()
            _IsCompleted = True
        End Sub

    End Class

End Class

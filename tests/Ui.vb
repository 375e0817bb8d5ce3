Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one thread, as the program does, so that every test shares the
''' My.Forms default instances. A timer on that thread closes each modal dialog the code opens and
''' keeps its text; a test may hand in what to do with the next dialog that is not a message box.
''' </summary>
Public Module Ui

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()
    Private Closer As Windows.Forms.Timer
    Private ReadOnly Handled As New HashSet(Of Form)
    Private Answer_Failure As Exception

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                Closer = New Windows.Forms.Timer With {.Interval = 100}
                                AddHandler Closer.Tick, AddressOf Close_Dialogs
                                Closer.Start()
                                For Each a In Work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>Runs the action on the forms' thread and lets the form events that it starts finish.</summary>
    Public Sub Run(action As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Try
                             action()
                             Application.DoEvents()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure Is Nothing Then failure = Answer_Failure
        Answer_Failure = Nothing
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>What to do with the next dialog form that opens; message boxes are always closed.</summary>
    Public Sub Answer(handler As Action(Of Form))
        Answers.Enqueue(handler)
    End Sub

    ''' <summary>
    ''' A dialog's answer runs as a posted call, not inside the tick, so that the timer goes on
    ''' closing the dialogs that the answer opens in turn.
    ''' </summary>
    Private Sub Close_Dialogs(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not f.Modal OrElse Not f.Visible OrElse Handled.Contains(f) Then Continue For
            Dim text As Object = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f)
            If text IsNot Nothing Then
                Messages.Add(CStr(text))
                f.Close()
                Continue For
            End If
            Messages.Add(f.Text)
            Handled.Add(f)
            Dim answer As Action(Of Form) = If(Answers.Count > 0, Answers.Dequeue(), Nothing)
            f.BeginInvoke(New Action(Sub()
                                         Try
                                             answer?.Invoke(f)
                                         Catch ex As Exception
                                             Answer_Failure = ex
                                         End Try
                                         If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                                         Handled.Remove(f)
                                     End Sub))
        Next
    End Sub

End Module

' Runs timed, frame-by-frame transitions on PictureBox controls, from their current image to a
' freshly rendered page. Transition.Start builds a WorkerCollection, which captures each control's
' old image, paints the target page into a new bitmap, creates one Worker per control, and starts
' a 40 ms timer that invalidates the controls. Each Worker hooks its control's Paint event and has
' its Transition draw a frame for the elapsed fraction of Duration. When the collection stops, a
' final paint swaps the control's Image to the target. Workers then wait in a shared queue and are
' disposed by later timer ticks once a one-second delay has passed.
Imports System.Drawing.Imaging

''' <summary>
''' Base for transition effects. Subclasses supply Name, optional per-worker data from
''' CreatePrivateData, and OnRenderFrame, which draws one frame for a progress fraction.
''' </summary>
Public MustInherit Class Transition
    Inherits MyControls.GlobalizedObject
    Private mDuration As Long = 1000
    Friend Shared sSerial As Integer
    Private mWorkers As List(Of Worker)

    <ComponentModel.Browsable(False)>
    Public MustOverride ReadOnly Property Name As String

    Public Class WorkerCollection
        Inherits MyControls.GlobalizedObject

        ''' <summary>
        ''' Shared by every collection, so any running collection's tick disposes workers left by
        ''' another. Each entry's DisposeAfter is its enqueue time plus one second, which keeps
        ''' entries in time order and lets the drain stop at the first one not yet due.
        ''' </summary>
        Private Shared _DisposeLaterQueue As New System.Collections.Concurrent.ConcurrentQueue(Of Worker)

        Public Sub New(Ctrls As List(Of PictureBox), ByVal tran As Transition, ByVal target As Renderable, ByVal TargetPageNum As Integer)
            Me.mWorkers = New List(Of Worker)
            Me.mWorkers = New List(Of Worker)
            Me.mTransition = tran

            Me.mStartTime = System.DateTime.Now
            For Each ctrl As PictureBox In Ctrls
                'Capture old image
                Dim OldImg As Image
                ' A control with no Image gets a bitmap of its current drawing, assigned as its
                ' Image. The worker's source is then the control's Image, which Worker.OnPaint
                ' checks before drawing.
                If ctrl.Image Is Nothing Then
                    OldImg = New Bitmap(ctrl.Width, ctrl.Height, PixelFormat.Format32bppRgb)
                    ctrl.DrawToBitmap(DirectCast(OldImg, Bitmap), New Rectangle(0, 0, ctrl.Width, ctrl.Height))
                    ctrl.Image = OldImg
                Else
                    OldImg = ctrl.Image
                End If

                'Capture the new image
                Dim NewImg As New Bitmap(ctrl.Width, ctrl.Height, PixelFormat.Format32bppRgb)
                ' Paints the requested page off-screen at the control's size.
                Using g As Graphics = Graphics.FromImage(NewImg)
                    Using args As New RenderArgs(Common.sManager, g, New Rectangle(0, 0, ctrl.Width, ctrl.Height), TargetPageNum)
                        target.PaintBackground(args)
                        target.OnPaint(args)
                    End Using
                End Using
                Me.mWorkers.Add(New Worker(tran, ctrl, OldImg, NewImg))
            Next


            'Start timer
            Me.mTimer = New System.Threading.Timer(AddressOf Me.OnTimerTick, Nothing, 0, 40)
        End Sub

        Private mWorkers As List(Of Worker)

        Private mTimer As System.Threading.Timer
        Private mTransition As Transition
        Private mStartTime As Date
        Private mbStopped As Boolean

        Public ReadOnly Property IsDone As Boolean
            Get
                If Me.mbStopped Then
                    Return True
                Else
                    ' Elapsed time is measured from the collection's start, which is slightly
                    ' earlier than each Worker's own start. With the default 1000 ms, the
                    ' transition ends on the first tick after one second.
                    Return System.DateTime.Now.Subtract(mStartTime).TotalMilliseconds > Me.mTransition.mDuration
                End If
            End Get
        End Property

        ''' <summary>
        ''' Later calls return at once. With bAbort False each worker gets one last paint that
        ''' installs the target image. With True its Paint handler is removed and the control keeps
        ''' its old image.
        ''' </summary>
        Public Sub StopTransition(bAbort As Boolean)
            If Me.mbStopped Then
                Exit Sub
            End If
            Me.mbStopped = True
            If Me.mTimer IsNot Nothing Then
                Me.mTimer.Dispose()
            End If
            Me.mTimer = Nothing
            If Me.mWorkers IsNot Nothing Then
                For Each worker As Worker In mWorkers
                    worker.Finish(bAbort)
                    ' Disposal waits a second so the final paint that Finish requested can still
                    ' use the worker's images.
                    worker.DisposeAfter = Date.Now.AddSeconds(1)
                    Transition.WorkerCollection._DisposeLaterQueue.Enqueue(worker)
                Next
            End If
            Me.mWorkers = Nothing
        End Sub

        ''' <summary>
        ''' Runs on a timer thread and works on a local copy of the list, because StopTransition may
        ''' set mWorkers to Nothing meanwhile.
        ''' </summary>
        Private Sub OnTimerTick(obj As Object)
            Dim workers As List(Of Worker) = Me.mWorkers
            If Me.IsDone Then
                Me.StopTransition(False)
            ElseIf workers IsNot Nothing Then
                For Each worker As Worker In workers
                    worker.OnTimerTick()
                Next
            End If
            'dispose any workers
            Dim TempWorker As Worker = Nothing
            ' Workers queued by StopTransition are not yet due on this tick, so they are disposed
            ' by a later tick of a collection that is still running.
            While Transition.WorkerCollection._DisposeLaterQueue.TryPeek(TempWorker)
                If TempWorker.DisposeAfter < Date.Now Then
                    Transition.WorkerCollection._DisposeLaterQueue.TryDequeue(TempWorker)
                    TempWorker.Dispose()
                Else
                    Exit While
                End If
            End While

        End Sub

    End Class
    ''' <summary>
    ''' Each call captures images and starts its own timer. The collection ends after Duration or
    ''' when StopTransition is called.
    ''' </summary>
    Public Function Start(ctrls As List(Of PictureBox), ByVal Target As Renderable, ByVal TargetPageNum As Integer) As WorkerCollection
        Return New WorkerCollection(ctrls, Me, Target, TargetPageNum)
    End Function

    <ComponentModel.Description("Duration of transition effect in milliseconds")>
    Public Property Duration As Long
        Get
            Return Me.mDuration
        End Get
        Set(value As Long)
            Me.mDuration = value
        End Set
    End Property

    <ComponentModel.Description("Time between frames in seconds")>
    <ComponentModel.DisplayName("Time between frames")>
    Public Property TimeBetweenFrames As Integer
        Get
            Return My.Settings.TimeBetweenFrames
        End Get
        Set(value As Integer)
            My.Settings.TimeBetweenFrames = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return Me.Name
    End Function

    ''' <summary>
    ''' Drives one control. It owns the source and target images (except whichever becomes the
    ''' control's Image) and the private data, and it draws frames from the control's Paint event on
    ''' the UI thread.
    ''' </summary>
    Public Class Worker
        Implements IDisposable
        Friend mTransition As Transition
        Friend mCtrl As PictureBox
        Friend mStartTime As Date
        Friend mSrcImage As Image
        Friend mTargetImage As Image
        Friend mPrivateData As Object
        Private mbStopped As Boolean
        Friend DisposeAfter As Date
        ''' <summary>
        ''' One lock for all workers guards mbStopped and the handler changes against a paint
        ''' running at the same time.
        ''' </summary>
        Private Shared sSyncLock As New Object

        Public Sub New(ByVal transition As Transition, ctrl As PictureBox, SrcImage As Image, TargetImage As Image)
            Me.mTransition = transition
            Me.mCtrl = ctrl
            Me.mStartTime = Date.Now
            Me.mSrcImage = SrcImage
            Me.mTargetImage = TargetImage
            ' The private data is built before the handlers are attached, so the first paint
            ' already has it.
            Me.mPrivateData = transition.CreatePrivateData(SrcImage, TargetImage)

            AddHandler Me.mCtrl.Paint, AddressOf Me.OnPaint
            AddHandler Me.mCtrl.Disposed, AddressOf Me.OnDisposing
        End Sub

        ''' <summary>
        ''' Invalidate runs outside the lock. The paint it triggers sees mbStopped and performs the
        ''' final image swap.
        ''' </summary>
        Friend Sub Finish(bAbort As Boolean)
            SyncLock sSyncLock
                mbStopped = True
                If bAbort Then
                    RemoveHandler Me.mCtrl.Paint, AddressOf Me.OnPaint
                End If
            End SyncLock
            If Not bAbort Then
                Me.mCtrl.Invalidate()
            End If
        End Sub

        Public Sub OnTimerTick()
            If Me.mCtrl IsNot Nothing Then
                Me.mCtrl.Invalidate()
            End If
        End Sub

        Private Sub OnPaint(obj As Object, e As PaintEventArgs)
            Try
                Dim frac As Double
                SyncLock sSyncLock
                    If Me.mbStopped Then
                        ' Swaps only if the control still shows this worker's source. Drawing the
                        ' target covers this one paint, and assigning Image makes the change last.
                        ' Dispose then frees the source and keeps the target.
                        If Me.mCtrl.Image Is Me.mSrcImage Then
                            e.Graphics.DrawImage(Me.mTargetImage, New Point(0, 0))
                            Me.mCtrl.Image = Me.mTargetImage
                        End If
                        Me.Dispose()
                        Exit Sub
                    End If
                End SyncLock

                If Me.disposedValue Then
                    Exit Sub
                End If

                ' If the control's Image has been replaced, this worker stops drawing over it.
                If Me.mCtrl.Image IsNot Me.mSrcImage Then
                    Exit Sub
                End If

                ' Fraction of Duration elapsed since this worker started: 250 ms into a 1000 ms
                ' transition gives 0.25.
                frac = System.DateTime.Now.Subtract(mStartTime).TotalMilliseconds / Me.mTransition.mDuration
                Me.mTransition.OnRenderFrame(frac, Me.mSrcImage, Me.mTargetImage, e.Graphics, Me.mPrivateData)

            Catch ex As Exception
                ' Exceptions are logged instead of escaping the Paint event.
                JudoTimer.Messaging.Common.WriteAudit(ex)
            End Try
        End Sub

        ''' <summary>
        ''' When the control is disposed the worker stops and releases itself. mCtrl is cleared only
        ''' after Dispose, because Dispose compares the images with the control's Image.
        ''' </summary>
        Private Sub OnDisposing(obj As Object, e As EventArgs)
            SyncLock sSyncLock
                Me.mbStopped = True
                RemoveHandler Me.mCtrl.Paint, AddressOf Me.OnPaint
                RemoveHandler Me.mCtrl.Disposed, AddressOf Me.OnDisposing
                Me.Dispose()
                Me.mCtrl = Nothing
            End SyncLock
        End Sub


#Region "IDisposable Support"
        Private disposedValue As Boolean ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                ' When mCtrl is already Nothing nothing is released, yet disposedValue is still
                ' set, so later calls do nothing.
                If disposing And Me.mCtrl IsNot Nothing Then
                    If Me.mCtrl IsNot Nothing Then
                        RemoveHandler Me.mCtrl.Paint, AddressOf Me.OnPaint
                        RemoveHandler Me.mCtrl.Disposed, AddressOf Me.OnDisposing
                    End If
                    If Me.mPrivateData IsNot Nothing AndAlso TypeOf (Me.mPrivateData) Is IDisposable Then
                        DirectCast(Me.mPrivateData, IDisposable).Dispose()
                    End If
                    ' Whichever image the control currently shows is kept alive, because the
                    ' control still draws it.
                    If Me.mSrcImage IsNot Me.mCtrl.Image Then
                        Me.mSrcImage.Dispose()
                    End If
                    If Me.mTargetImage IsNot Me.mCtrl.Image Then
                        Me.mTargetImage.Dispose()
                    End If
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class


    Protected MustOverride Sub OnRenderFrame(frac As Double, OrigImg As Image, TargetImg As Image, g As Graphics, PrivData As Object)

    ''' <summary>
    ''' The default is no private data. Worker.Dispose disposes whatever a subclass returns here if
    ''' it is IDisposable.
    ''' </summary>
    Public Overridable Function CreatePrivateData(SrcImg As Image, TargetImg As Image) As Object
        Return Nothing
    End Function


End Class

''' <summary>
''' Carries status from a BackgroundWorker to a Label and a ProgressBar: caption, value, maximum and
''' one state among init, busy, completed, cancelled and error. Worker-side code calls the Set
''' methods or Increment, which update fields and then post a shallow snapshot through
''' ReportProgress. ProgressChanged, subscribed in the constructor, updates the label and bar from
''' that snapshot. With no worker, the calls only update state.
''' </summary>
Public Class ProgressReport

    Private _worker As System.ComponentModel.BackgroundWorker
    Private _lbl As System.Windows.Forms.Label
    Private _pb As System.Windows.Forms.ProgressBar

    Public Sub New(ByVal worker As System.ComponentModel.BackgroundWorker, ByVal lbl As System.Windows.Forms.Label, ByVal pb As System.Windows.Forms.ProgressBar)
        _worker = worker
        If _worker IsNot Nothing Then
            ' ReportProgress throws InvalidOperationException unless this is True, so it is forced
            ' here.
            _worker.WorkerReportsProgress = True
            AddHandler _worker.ProgressChanged, AddressOf worker_ProgressChanged
        End If

        _lbl = lbl
        _pb = pb

    End Sub

    Private _value As Integer = 0
    Public ReadOnly Property Value() As Integer
        Get
            Return _value
        End Get
    End Property

    Private _max As Integer = 100
    Public Property Max() As Integer
        Get
            Return _max
        End Get
        Set(ByVal value As Integer)
            ' Lowering Max clamps the current value, so value 80 with Max 50 becomes 50; nothing
            ' is reported until the next Set call.
            _max = value
            If _value > _max Then
                _value = _max
            End If
        End Set
    End Property

    Private _caption As String = ""
    Public ReadOnly Property Caption() As String
        Get
            Return _caption
        End Get
    End Property

#Region " Setting "

    Private _isInit As Boolean = False
    Private _isCompleted As Boolean = False
    Private _isCancelled As Boolean = False
    Private _isError As Boolean = False

    Public Sub SetInit()
        SetInit("Initializing")
    End Sub

    ''' <summary>
    ''' Keeps the current _max; only the overload taking max replaces it.
    ''' </summary>
    Public Sub SetInit(ByVal strCaption As String)
        _isInit = True
        _isCompleted = False
        _isError = False
        _isCancelled = False

        _caption = strCaption

        _value = 0

        Report()
    End Sub

    Public Sub SetInit(ByVal strCaption As String, ByVal max As Integer)
        _isInit = True
        _isCompleted = False
        _isError = False
        _isCancelled = False

        _caption = strCaption
        _value = 0
        _max = max

        Report()
    End Sub

    Public Sub SetComplete()
        SetComplete("Completed")
    End Sub

    Public Sub SetComplete(ByVal strCaption As String)
        _isInit = False
        _isCompleted = True
        _isError = False
        _isCancelled = False

        _caption = strCaption

        ' The value moves to max so the snapshot shows a full count.
        _value = _max

        Report()
    End Sub

    Public Sub SetCancel()
        SetCancel("Cancelled")
    End Sub
    ''' <summary>
    ''' The value is left as it was; only the caption and state change.
    ''' </summary>
    Public Sub SetCancel(ByVal strCaption As String)
        _isInit = False
        _isCompleted = False
        _isError = False
        _isCancelled = True

        _caption = strCaption


        Report()
    End Sub

    Public Sub SetError(ByVal strCaption As String)
        _isInit = False
        _isCompleted = False
        _isError = True
        _isCancelled = False
        _caption = strCaption
        Report()
    End Sub

    ''' <summary>
    ''' Clearing every flag makes IsNormal true, the only state in which the handler moves the bar
    ''' to the reported value.
    ''' </summary>
    Private Sub SetBusy(ByVal strCaption As String)
        _isInit = False
        _isCompleted = False
        _isError = False
        _isCancelled = False

        _caption = strCaption

        Report()
    End Sub

    Public Sub SetBusy(ByVal strCaption As String, ByVal currentValue As Integer)
        _value = currentValue
        If _value > _max Then
            _value = Max
        End If

        SetBusy(strCaption)
    End Sub

    ''' <summary>
    ''' With Max 3 and value 0, three calls give 1, 2 and 3, and a fourth stays at 3.
    ''' </summary>
    Public Sub Increment(ByVal strCaption As String)
        _value += 1

        If _value > _max Then
            _value = _max
        End If

        SetBusy(strCaption)
    End Sub

    Private Sub Report()

        If _worker Is Nothing Then Exit Sub
        ' A copy is sent, so the handler reads the fields as they were at this call, even when it
        ' runs after later Set calls on the worker's thread.
        _worker.ReportProgress(_value, Me.MemberwiseClone())
    End Sub

    ''' <summary>
    ''' The label always takes the caption. The bar fills for completed, follows Max and Value for
    ''' busy, and is left alone for init, cancel and error.
    ''' </summary>
    Private Sub worker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        Dim report As ProgressReport = CType(e.UserState, ProgressReport)

        _lbl.Text = report.Caption

        If report.IsCompleted Then
            _pb.Value = _pb.Maximum
        ElseIf report.IsNormal Then
            ' Maximum is set before Value because ProgressBar.Value throws outside the current
            ' range, for example when reporting 150 of 200 against an old Maximum of 100.
            _pb.Maximum = report.Max
            _pb.Value = report.Value
        End If
    End Sub

    Public ReadOnly Property IsInit() As Boolean
        Get
            Return _isInit
        End Get
    End Property

    Public ReadOnly Property IsCompleted() As Boolean
        Get
            Return _isCompleted
        End Get
    End Property

    Public ReadOnly Property IsCancelled() As Boolean
        Get
            Return _isCancelled
        End Get
    End Property

    ReadOnly Property IsError() As Boolean
        Get
            Return _isError
        End Get
    End Property

    ''' <summary>
    ''' Also true before any Set call, since all flags start False.
    ''' </summary>
    ReadOnly Property IsNormal() As Boolean
        Get
            Return Not (_isInit Or _isCancelled Or _isCompleted Or _isError)
        End Get
    End Property

#End Region

End Class

''' <summary>
''' A list of task lines, one per entry of TaskItems. Start shows them with the first one running,
''' NextTask marks the running one done and runs the next, Append adds a plain line and Finish
''' ends the list with a message. Every call may come from a worker thread.
''' </summary>
Public Class ProgressTaskList

    Private Const LineHeight As Integer = 20

    Private m_TaskItems As New List(Of String)
    Private m_Lines As New List(Of Label)
    ' Index of the running task line, or -1 when none runs.
    Private m_Current As Integer = -1

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property TaskItems As List(Of String)
        Get
            Return m_TaskItems
        End Get
    End Property

    Private Delegate Sub TextDelegate(ByVal v_Text As String)
    Private Delegate Sub FinishDelegate(ByVal v_Text As String, ByVal v_IsError As Boolean)
    Private Delegate Sub InitLabelsDelegate(ByVal v_Start As Boolean)

    ''' <summary>
    ''' Rebuilds one pending line per task item; with v_Start the first one runs.
    ''' </summary>
    Public Sub InitLabels(ByVal v_Start As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(New InitLabelsDelegate(AddressOf InitLabels), v_Start)
        Else
            For Each lbl As Label In m_Lines
                lbl.Dispose()
            Next
            m_Lines.Clear()
            m_Current = -1

            For Each item As String In m_TaskItems
                AddLine(item, Color.Gray, FontStyle.Regular)
            Next

            If v_Start AndAlso m_TaskItems.Count > 0 Then
                SetCurrent(0)
            End If
        End If
    End Sub

    Public Sub Start()
        InitLabels(True)
    End Sub

    Public Sub NextTask()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf NextTask))
        ElseIf m_Current >= 0 Then
            MarkCurrent(Color.DarkGreen)
            If m_Current + 1 < m_TaskItems.Count Then
                SetCurrent(m_Current + 1)
            Else
                m_Current = -1
            End If
        End If
    End Sub

    Public Sub Append(ByVal v_Text As String)
        If Me.InvokeRequired Then
            Me.Invoke(New TextDelegate(AddressOf Append), v_Text)
        Else
            AddLine(v_Text, SystemColors.ControlText, FontStyle.Regular)
        End If
    End Sub

    ''' <summary>
    ''' Marks the running task done (failed with v_IsError) and adds v_Text, red for an error and
    ''' green otherwise.
    ''' </summary>
    Public Sub Finish(ByVal v_Text As String, ByVal v_IsError As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(New FinishDelegate(AddressOf Finish), v_Text, v_IsError)
        Else
            Dim v_Color As Color = If(v_IsError, Color.Red, Color.DarkGreen)
            If m_Current >= 0 Then
                MarkCurrent(v_Color)
                m_Current = -1
            End If
            AddLine(v_Text, v_Color, FontStyle.Bold)
        End If
    End Sub

    Private Sub SetCurrent(ByVal v_Index As Integer)
        m_Current = v_Index
        m_Lines(v_Index).ForeColor = SystemColors.ControlText
        m_Lines(v_Index).Font = New Font(Me.Font, FontStyle.Bold)
        Me.ScrollControlIntoView(m_Lines(v_Index))
    End Sub

    Private Sub MarkCurrent(ByVal v_Color As Color)
        m_Lines(m_Current).ForeColor = v_Color
        m_Lines(m_Current).Font = Me.Font
    End Sub

    Private Sub AddLine(ByVal v_Text As String, ByVal v_Color As Color, ByVal v_Style As FontStyle)
        Dim lbl As New Label
        lbl.AutoSize = True
        lbl.Text = v_Text
        lbl.ForeColor = v_Color
        lbl.Font = New Font(Me.Font, v_Style)
        ' Locations are relative to the scrolled view, so the scroll offset is added back.
        lbl.Location = New Point(3, 3 + m_Lines.Count * LineHeight + Me.AutoScrollPosition.Y)
        m_Lines.Add(lbl)
        Me.Controls.Add(lbl)
        Me.ScrollControlIntoView(lbl)
    End Sub

End Class

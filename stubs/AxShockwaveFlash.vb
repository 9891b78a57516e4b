' Stand-in for the Flash Player ActiveX control (AxShockwaveFlashObjects.AxShockwaveFlash),
' which can't be had here. It plays no movie. It shows the movie's file name, the current frame
' and every variable set on it, and a one-line command box docked at the bottom: typing
' "command" or "command,args" (split on the first comma, both trimmed, args "" when absent) and
' pressing Enter raises FSCommand the way a click in the movie would, e.g. "Rate,2" or
' "Reset Chip Password". Tests can do the same by calling RaiseFSCommand.
' Only the members the program uses are here.

Namespace AxShockwaveFlashObjects

    ''' <summary>Arguments of the FSCommand event: the command name and its argument text.</summary>
    Public Class _IShockwaveFlashEvents_FSCommandEvent
        Public command As String
        Public args As String

        Public Sub New(ByVal command As String, ByVal args As String)
            Me.command = command
            Me.args = args
        End Sub
    End Class

    Public Class AxShockwaveFlash
        Inherits UserControl
        Implements System.ComponentModel.ISupportInitialize

        Public Event FSCommand(ByVal sender As Object, ByVal e As _IShockwaveFlashEvents_FSCommandEvent)

        Private ReadOnly _view As TextBox
        Private ReadOnly _command As CommandBox
        Private ReadOnly _variables As New Dictionary(Of String, String)
        Private _movie As String = ""
        Private _frame As Integer = 0
        Private _ocxState As AxHost.State

        Public Sub New()
            _view = New TextBox()
            _view.Multiline = True
            _view.ReadOnly = True
            _view.WordWrap = False
            _view.ScrollBars = ScrollBars.Both
            _view.Dock = DockStyle.Fill
            _view.TabStop = False

            _command = New CommandBox()
            _command.Dock = DockStyle.Bottom
            AddHandler _command.KeyDown, AddressOf Command_KeyDown

            ' The control added last is docked first, so the command box takes the bottom edge
            ' and the view fills what is left.
            Controls.Add(_view)
            Controls.Add(_command)
            Size = New Size(150, 100)
            UpdateView()
        End Sub

        ''' <summary>Path of the movie. Only its file name is shown.</summary>
        Public Property Movie As String
            Get
                Return _movie
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = ""
                _movie = value
                UpdateView()
            End Set
        End Property

        ''' <summary>Kept as given. Designers assign the resource value, which is Nothing here.</summary>
        Public Property OcxState As AxHost.State
            Get
                Return _ocxState
            End Get
            Set(ByVal value As AxHost.State)
                _ocxState = value
            End Set
        End Property

        Public Sub SetVariable(ByVal name As String, ByVal value As String)
            If name Is Nothing Then Exit Sub
            If value Is Nothing Then value = ""
            _variables(name) = value
            UpdateView()
        End Sub

        ''' <summary>Gives back the last value set for name, or "" if it was never set.</summary>
        Public Function GetVariable(ByVal name As String) As String
            Dim value As String = Nothing
            If name IsNot Nothing AndAlso _variables.TryGetValue(name, value) Then Return value
            Return ""
        End Function

        Public Sub GotoFrame(ByVal frame As Integer)
            _frame = frame
            UpdateView()
        End Sub

        ''' <summary>Raises FSCommand as a click in the movie would.</summary>
        Public Sub RaiseFSCommand(ByVal command As String, ByVal args As String)
            If command Is Nothing Then command = ""
            If args Is Nothing Then args = ""
            RaiseEvent FSCommand(Me, New _IShockwaveFlashEvents_FSCommandEvent(command, args))
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Private Sub Command_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode <> Keys.Enter Then Exit Sub
            e.Handled = True
            e.SuppressKeyPress = True

            Dim text As String = _command.Text
            Dim command As String = text
            Dim args As String = ""
            Dim comma As Integer = text.IndexOf(","c)
            If comma >= 0 Then
                command = text.Substring(0, comma)
                args = text.Substring(comma + 1)
            End If
            command = command.Trim()
            args = args.Trim()
            _command.Text = ""
            If command <> "" Then RaiseFSCommand(command, args)
        End Sub

        Private Sub UpdateView()
            ' Movie paths are written with backslashes, so both separators are looked for.
            Dim fileName As String = _movie.Substring(_movie.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
            Dim lines As New List(Of String)
            lines.Add("Movie: " & fileName)
            lines.Add("Frame: " & _frame.ToString())
            For Each pair As KeyValuePair(Of String, String) In _variables
                lines.Add(pair.Key & " = " & pair.Value)
            Next
            _view.Text = String.Join(Environment.NewLine, lines.ToArray())
        End Sub

        ''' <summary>A one-line text box that keeps Enter for itself instead of passing it to the form.</summary>
        Private Class CommandBox
            Inherits TextBox

            Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
                If (keyData And Keys.KeyCode) = Keys.Enter Then Return True
                Return MyBase.IsInputKey(keyData)
            End Function
        End Class

    End Class

End Namespace

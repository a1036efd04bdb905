Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Answers the dialogs that one test expects, from a timer that ticks inside their modal loops: a
''' test starts one and disposes it in a Finally (or a Using). Forms up before it started are left
''' alone while they stay up; a form hidden and shown again (a default instance) counts as new. A
''' dialog of a type given to WhenShown gets its action once, run from the dialog's own message loop
''' (so a message box the action opens is answered too); a message box that opens is answered with
''' the first of Buttons that it has, else closed, and its text kept in Messages.
''' </summary>
Public NotInheritable Class DialogAnswerer
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public Buttons As String()
    Private Shared _Running As DialogAnswerer
    Private ReadOnly _Timer As New Timer With {.Interval = 100}
    Private ReadOnly _Done As New HashSet(Of Form), _Seen As New HashSet(Of Form)
    Private ReadOnly _Pending As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private _Failure As Exception

    ''' <summary>Starts answering; message boxes get the first of these buttons that they have (OK when none is given).</summary>
    Public Sub New(ParamArray buttons As String())
        Me.Buttons = If(buttons.Length = 0, {"OK"}, buttons)
        ' Tests run one at a time: one that left its answerer running loses it here.
        If _Running IsNot Nothing Then _Running._Timer.Dispose()
        _Running = Me
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToList
            Keep(_Done, f)
        Next
        AddHandler _Timer.Tick, AddressOf Answer
        _Timer.Start()
    End Sub

    ''' <summary>Runs the action on the next dialog of type T that opens; a failing action closes the dialog and fails Dispose.</summary>
    Public Sub WhenShown(Of T As Form)(act As Action(Of T))
        _Pending.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) act(DirectCast(f, T))))
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Visible OrElse _Done.Contains(f) Then Continue For
            ' The program's and Mono's message boxes, and Mono's file and folder dialogs.
            If TypeOf f Is MyControls.CMessageBox OrElse f.GetType.Name = "MessageBoxForm" OrElse f.GetType.Name = "DialogForm" Then
                Keep(_Done, f)
                Dim text = f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Messages.Add(If(text IsNot Nothing, CStr(text.GetValue(f)), If(f.Controls.OfType(Of Label).FirstOrDefault()?.Text, f.Text)))
                Dim all = AllControls(f).OfType(Of Button).ToList
                Dim b = Buttons.Select(Function(s) all.FirstOrDefault(Function(x) x.Text.Replace("&", "") = s)).FirstOrDefault(Function(x) x IsNot Nothing)
                If b IsNot Nothing Then b.PerformClick() Else f.Close()
                Continue For
            End If
            Dim p = _Pending.FirstOrDefault(Function(x) x.Key.IsInstanceOfType(f))
            ' A dialog is answered on the tick after it was first seen, once its modal loop runs.
            If p.Key Is Nothing OrElse Keep(_Seen, f) Then Continue For
            _Pending.Remove(p)
            Keep(_Done, f)
            f.BeginInvoke(New Action(Sub()
                                         Try
                                             p.Value.Invoke(f)
                                         Catch ex As Exception
                                             If _Failure Is Nothing Then _Failure = ex
                                             f.Close()
                                         End Try
                                     End Sub))
        Next
    End Sub

    ''' <summary>Adds the form to the set until it is hidden; True when it was not there.</summary>
    Private Shared Function Keep(ByVal forms As HashSet(Of Form), ByVal f As Form) As Boolean
        If Not forms.Add(f) Then Return False
        AddHandler f.VisibleChanged, Sub() If Not f.Visible Then forms.Remove(f)
        Return True
    End Function

    Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>Stops answering; an action that failed fails the test here.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _Timer.Dispose()
        If _Running Is Me Then _Running = Nothing
        If _Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(_Failure).Throw()
    End Sub
End Class

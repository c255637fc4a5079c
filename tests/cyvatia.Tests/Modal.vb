''' <summary>
''' Answers the modal dialogs the program shows while it lives (Using ... End Using). Each message
''' box is answered with the next of the given answers (OK once they run out) and its text kept in
''' Texts; a dialog of a type given to OnForm is handed to that action once.
''' </summary>
Public Class Modal
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly answers As Queue(Of DialogResult)
    Private ReadOnly actions As New List(Of KeyValuePair(Of String, Action(Of Form)))
    Private ReadOnly seen As New HashSet(Of Form)
    Private WithEvents tmr As New Timer With {.Interval = 50}

    Public Sub New(ParamArray answers() As DialogResult)
        Me.answers = New Queue(Of DialogResult)(answers)
        tmr.Start()
    End Sub

    Public Sub OnForm(Of T As Form)(ByVal action As Action(Of T))
        OnForm(GetType(T).FullName, Sub(f) action(CType(f, T)))
    End Sub

    ''' <summary>For a dialog whose type the tests can't name (a common dialog's form).</summary>
    Public Sub OnForm(ByVal typeName As String, ByVal action As Action(Of Form))
        actions.Add(New KeyValuePair(Of String, Action(Of Form))(typeName, action))
    End Sub

    Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse seen.Contains(f) Then Continue For
            If f.GetType().FullName = "System.Windows.Forms.MessageBox+MessageBoxForm" Then
                seen.Add(f)
                Texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
                Exit For
            End If
            Dim i As Integer = actions.FindIndex(Function(a) a.Key = f.GetType().FullName)
            If i >= 0 Then
                seen.Add(f)
                Dim act As Action(Of Form) = actions(i).Value
                actions.RemoveAt(i)
                ' Run after this tick, so that boxes the action brings up are answered too.
                f.BeginInvoke(act, f)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Disposes the message boxes and common dialogs it answered, but not the program's dialogs nor
    ''' what they own: those are the program's to dispose. Left to the finalizer, a dialog that owned
    ''' a box lays itself out there and fails; disposing the box here would hide that.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Dispose()
        Dim program As Reflection.Assembly = GetType(cyvatia.frmPricing).Assembly
        For Each f As Form In seen
            If f.GetType().Assembly IsNot program AndAlso (f.Owner Is Nothing OrElse f.Owner.GetType().Assembly IsNot program) Then f.Dispose()
        Next
    End Sub

End Class

Imports System.Reflection
Imports LaserFlightBattler03

''' <summary>
''' Opens the real Form1 as the program does, so Form1_Load runs, and reaches its private
''' members by name.
''' </summary>
Public NotInheritable Class Game
    Implements IDisposable

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
    Public ReadOnly Form As Form1

    Public Sub New()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Form = New Form1()
        Form.Show()
    End Sub

    Public Function GetValue(ByVal name As String) As Object
        Return GetType(Form1).GetField(name, Flags).GetValue(Form)
    End Function

    Public Sub SetValue(ByVal name As String, ByVal value As Object)
        GetType(Form1).GetField(name, Flags).SetValue(Form, value)
    End Sub

    Public Function [Call](ByVal name As String, ParamArray args As Object()) As Object
        Return GetType(Form1).GetMethod(name, Flags).Invoke(Form, args)
    End Function

    Public Sub Tick(Optional ByVal count As Integer = 1)
        For i As Integer = 1 To count
            [Call]("Timer1_Tick", Form, EventArgs.Empty)
        Next
    End Sub

    Public Sub Key(ByVal k As Keys)
        [Call]("OnKeyDown", New KeyEventArgs(k))
    End Sub

    Public Sub KeyRelease(ByVal k As Keys)
        [Call]("OnKeyUp", New KeyEventArgs(k))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub
End Class

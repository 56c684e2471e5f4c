Imports System.Drawing.Imaging
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports LaserFlightBattler03

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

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
        Dim field = GetType(Form1).GetField(name, Flags)
        If field Is Nothing Then Return GetType(Form1).GetProperty(name, Flags).GetValue(Form)
        Return field.GetValue(Form)
    End Function

    Public Function Int(ByVal name As String) As Integer
        Return CInt(GetValue(name))
    End Function

    Public Sub SetValue(ByVal name As String, ByVal value As Object)
        GetType(Form1).GetField(name, Flags).SetValue(Form, value)
    End Sub

    Public Function [Call](ByVal name As String, ParamArray args As Object()) As Object
        Return GetType(Form1).GetMethod(name, Flags).Invoke(Form, args)
    End Function

    Public Function Item(ByVal name As String) As ToolStripMenuItem
        Return DirectCast(GetValue(name), ToolStripMenuItem)
    End Function

    Public ReadOnly Property Timer As Timer
        Get
            Return DirectCast(GetValue("Timer1"), Timer)
        End Get
    End Property

    Public Sub Tick(Optional ByVal count As Integer = 1)
        For i As Integer = 1 To count
            [Call]("Timer1_Tick", Form, EventArgs.Empty)
        Next
    End Sub

    ''' <summary>Ticks until the condition holds, at most the given number of ticks.</summary>
    Public Sub TickUntil(ByVal condition As Func(Of Boolean), ByVal most As Integer)
        For i As Integer = 1 To most
            If condition() Then Return
            Tick()
        Next
    End Sub

    ''' <summary>Starts a run the way Game_Loop0_0 does, then jumps the clock to the given time.</summary>
    Public Sub StartRun(ByVal time As Integer)
        SetValue("m_Back_No", 0)
        SetValue("m_GameTime", -802)
        Tick()
        SetValue("m_GameTime", time)
    End Sub

    Public Sub Press(ByVal k As Keys)
        [Call]("OnKeyDown", New KeyEventArgs(k))
    End Sub

    Public Sub Release(ByVal k As Keys)
        [Call]("OnKeyUp", New KeyEventArgs(k))
    End Sub

    ''' <summary>The file that My.Computer.Audio last started, as the program's own My.Computer holds it.</summary>
    Public Function Music() As String
        Dim computer = GetType(Form1).Assembly.GetType("LaserFlightBattler03.My.MyProject") _
            .GetProperty("Computer", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim audio = computer.GetType().GetProperty("Audio").GetValue(computer)
        Dim player = DirectCast(audio.GetType().GetField("m_Player", Flags).GetValue(audio), Media.SoundPlayer)
        Return player.SoundLocation
    End Function

    ''' <summary>Runs a drawing routine on a blank canvas and counts the pixels it painted.</summary>
    Public Shared Function Painted(ByVal draw As Action(Of Bitmap)) As Integer
        Using canvas As New Bitmap(1280, 720, PixelFormat.Format32bppArgb)
            draw(canvas)
            Dim data = canvas.LockBits(New Rectangle(0, 0, 1280, 720), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            Dim pixels(1280 * 720 - 1) As Integer
            Marshal.Copy(data.Scan0, pixels, 0, pixels.Length)
            canvas.UnlockBits(data)
            Return pixels.Count(Function(p) p <> 0)
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub
End Class

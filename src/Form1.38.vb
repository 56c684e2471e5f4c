Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

#Region "Enemy"
#End Region

    Private Sub StopToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem.Click
        ' Exactly one of these two tests is true, so a checked item always stops Timer1 and an
        ' unchecked one always restarts it.
        If StopToolStripMenuItem.Checked Then Timer1.Enabled = False
        If Not StopToolStripMenuItem.Checked Then Timer1.Enabled = True
    End Sub

    Private Sub StaffRollKazarigataToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StaffRollKazarigataToolStripMenuItem1.Click
        If StaffRollKazarigataToolStripMenuItem1.Checked Then m_Kz_Staff_Roll_On = 1
        If Not StaffRollKazarigataToolStripMenuItem1.Checked Then m_Kz_Staff_Roll_On = 0
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the form holds no designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

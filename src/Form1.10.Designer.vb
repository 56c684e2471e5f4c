Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents VersionNoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TitleBarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiTYPE1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiTYPE2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiTYPE3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackShotToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackShotNo1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackShotNo2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackShotNo3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackShotNo4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackShotNo5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackShotNo6ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackShotNo7ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TimerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer10ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer15ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer20ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer25ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer30ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer35ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer40ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer45ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer50ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlayerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu0ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu10ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu100ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu1000ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MouseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MousePlayOnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MousePlayOffToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiTenmetuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As ToolStripMenuItem
End Class

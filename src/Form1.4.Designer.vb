Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer40ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer45ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer50ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer60ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer70ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer80ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer90ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer100ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Stage1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Stage2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Stage3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StageAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BgmToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo6ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlayStyleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LockMarkToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LockLaserToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpeedUpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MutekiModeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BladeCircleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TitleBarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TitleBarOnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TitleBarOffToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScreenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Screen440600ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Screen528720ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Screen564768ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MousePlayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StaffRollToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AutoPlayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AutoPlay1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AutoPlay2ToolStripMenuItem As ToolStripMenuItem
End Class

' Holds a Windows Forms form's shared state as public fields and constants that any code with a
' reference to the form can read and write, with no logic of its own. The DesignerGenerated
' attribute tags the class for the Windows Forms designer. Every Integer and Double field starts
' at 0 until code assigns it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One Dim-style statement joined by a trailing underscore declares several Integer fields, so
    ''' each needs its own As clause.
    ''' </summary>
    Public ch_Back0_0_0_Px As Integer, ch_Back0_0_0_Py As Integer, ch_Back0_0_0_Dx As Integer, ch_Back0_0_0_Dy As Integer, ch_Back1_0_0_Px As Integer, ch_Back1_0_0_Py As Integer _
            , ch_Back1_0_0_Dx As Integer, ch_Back1_0_0_Dy As Integer, ch_Back2_0_0_Px As Integer, ch_Back2_0_0_Py As Integer, ch_Back2_0_0_Dx As Integer, ch_Back2_0_0_Dy As Integer
    ''' <summary>
    ''' AutoPlay_Jiki1_1_Dr1 and AutoPlay_Jiki1_1_Dr2 are Double inside a run of Integers. Code that
    ''' copies them into an Integer field rounds them to the nearest whole number, with ties going
    ''' to the even value.
    ''' </summary>
    Public AutoPlay_Jiki1_1_Cmt As Integer, AutoPlay_Jiki1_1_Cm As Integer, AutoPlay_Jiki1_1_Drt1 As Integer, AutoPlay_Jiki1_1_Dr1 As Double, AutoPlay_Jiki1_1_Drt2 As Integer, AutoPlay_Jiki1_1_Dr2 As Double, ch_Jiki1_1_Px As Integer, ch_Jiki1_1_Py As Integer, ch_Jiki1_1_Dx As Integer, ch_Jiki1_1_Dy As Integer, ch_Jiki1_1_Sx1_1 As Integer, ch_Jiki1_1_Sx1_2 As Integer _
            , ch_Jiki1_1_Sy1_1 As Integer, ch_Jiki1_1_Sy1_2 As Integer, ch_Jiki1_1_Acnt As Integer, ch_Jiki1_1_Acn As Integer, ch_Jiki1_1_BkfCt1_1 As Integer, ch_Jiki1_1_BkfCnt1_1 As Integer, ch_Jiki1_1_BonBon As Integer, ch_Jiki1_1_BonBon_Cnt As Integer, ch_Jiki1_1_Active As Integer _
            , ch_Jiki1_1_Shot1_1_Py_Ft As Integer, ch_Jiki1_1_Shot1_1_Py_St As Integer

    ''' <summary>
    ''' Public Const values are compiled into every caller, so changing one requires rebuilding any
    ''' assembly that reads it.
    ''' </summary>
    Public Const ch_Jiki1_1_Shot1_1_MAX As Integer = 69
    Public Const ch_Jiki1_1_Stb1_1_Shot1_1_MAX As Integer = 6

    Public Const ch_Jiki1_1_Shot1_7_MAX As Integer = 79
    Public Const ch_Jiki1_1_Stb1_1_Shot1_7_MAX As Integer = 6
    Public Const ch_Jiki1_1_Stb1_1_RayShot1_1_MAX As Integer = 6
    ''' <summary>
    ''' The compiler does not tie a counter to its matching MAX constant, so nothing here keeps the
    ''' counter between 0 and that limit.
    ''' </summary>
    Public ch_Jiki1_1_Bakuhatuen1_1_0_cnt As Integer
    Public Const ch_Jiki1_1_Bakuhatuen1_1_0_MAX As Integer = 64
    Public Const ch_Teki1_1_Toujyou_MAX As Integer = 2
    ''' <summary>
    ''' Used as a VB array upper bound, 245 gives 246 slots, indices 0 through 245. The same
    ''' arithmetic holds for every MAX here, for example 69 gives 70 slots.
    ''' </summary>
    Public Const ch_Teki1_1_MAX As Integer = 245
    Public Const ch_Teki1_1_M_Val1_1_0_MAX As Integer = 16
    Public Const ch_Teki1_1_M_Val1_1_1_MAX As Integer = 16
    Public Const ch_Teki1_1_Bakuhatuen1_1_0_MAX As Integer = 64
    Public Const ch_Teki1_1_V4_Val0_0_0_MAX As Integer = 35
    Public Const ch_Teki1_1_V4_Val0_0_1_MAX As Integer = 35
    Public Const ch_Teki1_1_V6_Val0_0_0_MAX As Integer = 35
    Public Const ch_Teki1_1_V36_En_Val0_0_0_MAX As Integer = 71
    Public Const ch_Teki1_1_V36_En_Val0_0_1_MAX As Integer = 71
    Public Const ch_Teki1_1_V8_1_Val0_0_0_MAX As Integer = 35
    Public Const ch_Teki1_1_V36_Val0_0_0_MAX As Integer = 35
    Public Const ch_Teki1_1_V36_Val0_0_1_MAX As Integer = 35
    ''' <summary>
    ''' Each counter below sits next to its own MAX constant, and each is a separate field, so
    ''' changing one leaves the others unchanged.
    ''' </summary>
    Public ch_Teki1_1_54_Bakuhatuen1_1_0_cnt As Integer
    Public Const ch_Teki1_1_54_Bakuhatuen1_1_0_MAX As Integer = 319

    Public ch_Teki1_1_54_St1_V4_Val0_0_0_cnt As Integer
    Public Const ch_Teki1_1_54_St1_V4_Val0_0_0_MAX As Integer = 39
    Public ch_Teki1_1_54_St2_V4_Val0_0_0_cnt As Integer
    Public Const ch_Teki1_1_54_St2_V4_Val0_0_0_MAX As Integer = 39
    Public ch_Teki1_1_54_St3_V4_Val0_0_0_cnt As Integer
    Public Const ch_Teki1_1_54_St3_V4_Val0_0_0_MAX As Integer = 39

    Public ch_Teki1_1_54_St3_V4_Val1_0_0_cnt As Integer
    Public Const ch_Teki1_1_54_St3_V4_Val1_0_0_MAX As Integer = 39

    Public ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt As Integer
    Public Const ch_Teki1_1_54_St3_V100_En_Val0_0_0_MAX As Integer = 99
    Public ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt As Integer
    Public Const ch_Teki1_1_54_St3_V100_En_Val0_0_1_MAX As Integer = 99

    Public Const ch_Item1_1_MAX As Integer = 8

    ''' <summary>
    ''' These fields are grouped with the same line continuation as those above, and each starts at
    ''' 0.
    ''' </summary>
    Public ch_GameOver1_1_Px As Integer, ch_GameOver1_1_Py As Integer, ch_GameOver1_1_Dx As Integer, ch_GameOver1_1_Dy As Integer, ch_GameOver1_1_Acnt As Integer, ch_GameOver1_1_Acn As Integer _
            , ch_StaffRoll1_1_Px As Integer, ch_StaffRoll1_1_Py As Integer, ch_StaffRoll1_1_Dx As Integer, ch_StaffRoll1_1_Dy As Integer

    ''' <summary>
    ''' This is Nothing until code assigns a container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind handlers to these fields. Assigning a new object to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents AutoPlay3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoPlayOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicStaffRollBana01 As System.Windows.Forms.PictureBox
End Class

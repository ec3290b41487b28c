<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every name in this list has its own As clause, so a name can only be moved together with its
    ''' type. The trailing " _" is required because the next line starts with a comma, and Visual
    ''' Basic never continues a statement onto a line that begins with a comma. All of these Integer
    ''' fields start at 0 when the form is created. Integer stops at 2,147,483,647. With Visual
    ''' Basic's default integer overflow checking, adding past that limit in a score, count or time
    ''' field throws OverflowException instead of wrapping.
    ''' </summary>
    Public m_Back_No As Integer, m_Jiki_No As Integer, m_Jiki_Suu As Integer, m_Lock_On As Integer, m_Lock_On_No As Integer, m_Laser_On As Integer, m_Laser_On_No As Integer, m_GameTime As Integer, m_Score As Integer, m_Gekituisuu As Integer, m_Itemusuu As Integer, m_CoinItemusuu As Integer _
            , m_Totalsuu As Integer, m_HiScore As Integer, WG1366 As Integer, HG768 As Integer, B270 As Integer, B480 As Integer, igs1_1 As Integer, igs_max1_1 As Integer, iwfs1_1 As Integer, D2_1D As Integer, Click_Jiki_No As Integer, Click_Shot_No As Integer, Tenmetu As Integer _
            , m_Muteki_Mode As Integer, m_SpeedUp_On As Integer, m_BackFire_On As Integer, Er5550 As Integer, Er6550 As Integer, On_Cnt As Integer, On_Px As Integer, On_Py As Integer, m_Di_Blend_On As Integer, m_Gage_On As Integer, m_Mouse_On As Integer, m_Game_Level As Integer _
            , m_AutoPlay_On As Integer, m_RePlay_Memo_On As Integer, m_RePlay_On As Integer, m_Teki_Bakuen_On As Integer, m_Blend_Level As Integer, m_Back_Speed_Level As Integer, m_Back_Object_Level As Integer, m_Jiki_Speed_Level As Integer _
            , m_Itemu_On As Integer, m_Jiki_BladeCircle As Integer, m_Jiki1_1_Tenmetu1_1 As Integer, m_StaffRoll_On As Integer

    Public ch_Back0_0_0_Px As Integer, ch_Back0_0_0_Py As Integer, ch_Back0_0_0_Dx As Integer, ch_Back0_0_0_Dy As Integer, ch_Back1_0_0_Px As Integer, ch_Back1_0_0_Py As Integer _
            , ch_Back1_0_0_Dx As Integer, ch_Back1_0_0_Dy As Integer, ch_Back2_0_0_Px As Integer, ch_Back2_0_0_Py As Integer, ch_Back2_0_0_Dx As Integer, ch_Back2_0_0_Dy As Integer
    ''' <summary>
    ''' AutoPlay_Jiki1_1_Dr1 and AutoPlay_Jiki1_1_Dr2 are Double inside a run of Integers. Code that
    ''' copies them into an Integer field rounds them to the nearest whole number, with ties going
    ''' to the even value. The arrays in this statement have no bounds, so each one is Nothing until
    ''' a ReDim sizes it. Reading or writing an element before that throws NullReferenceException.
    ''' </summary>
    Public AutoPlay_Jiki1_1_Cmt As Integer, AutoPlay_Jiki1_1_Cm As Integer, AutoPlay_Jiki1_1_Drt1 As Integer, AutoPlay_Jiki1_1_Dr1 As Double, AutoPlay_Jiki1_1_Drt2 As Integer, AutoPlay_Jiki1_1_Dr2 As Double, ch_Jiki1_1_Px As Integer, ch_Jiki1_1_Py As Integer, ch_Jiki1_1_Dx As Integer, ch_Jiki1_1_Dy As Integer, ch_Jiki1_1_Sx1_1 As Integer, ch_Jiki1_1_Sx1_2 As Integer _
            , ch_Jiki1_1_Sy1_1 As Integer, ch_Jiki1_1_Sy1_2 As Integer, ch_Jiki1_1_Acnt As Integer, ch_Jiki1_1_Acn As Integer, ch_Jiki1_1_BkfCt1_1 As Integer, ch_Jiki1_1_BkfCnt1_1 As Integer, ch_Jiki1_1_BonBon As Integer, ch_Jiki1_1_BonBon_Cnt As Integer, ch_Jiki1_1_Active As Integer _
            , ch_Jiki1_1_Shot1_1_Px() As Integer, ch_Jiki1_1_Shot1_1_Py() As Integer, ch_Jiki1_1_Shot1_1_Dx() As Integer, ch_Jiki1_1_Shot1_1_Dy() As Integer, ch_Jiki1_1_Shot1_1_Drt() As Integer, ch_Jiki1_1_Shot1_1_Dr() As Double, ch_Jiki1_1_Shot1_1_Active() As Integer _
            , ch_Jiki1_1_Shot1_1_Py_Ft As Integer, ch_Jiki1_1_Shot1_1_Py_St As Integer, ch_Jiki1_1_Shot1_1_Acnt() As Integer, ch_Jiki1_1_Shot1_1_Stf() As Integer, ch_Jiki1_1_Shot1_1_Stb(,) As Integer, ch_Jiki1_1_Shot1_1_No As Integer, ch_Jiki1_2_Shot1_1_No As Integer

    ''' <summary>
    ''' Const fields are implicitly Shared and fixed at compile time. When used as a ReDim upper
    ''' bound, 69 gives 70 slots, indices 0 through 69, because Visual Basic array bounds are
    ''' inclusive. A loop over every slot runs To the MAX value, not To MAX - 1.
    ''' </summary>
    Public Const ch_Jiki1_1_Shot1_1_MAX As Integer = 69
    ''' <summary>
    ''' When used as an upper bound, 6 gives 7 slots, indices 0 through 6.
    ''' </summary>
    Public Const ch_Jiki1_1_Stb1_1_Shot1_1_MAX As Integer = 6

    ''' <summary>
    ''' This statement repeats the structure of the Shot1_1 declarations with the suffix Shot1_7.
    ''' Code that handles both sets has to use each set's own MAX constant.
    ''' </summary>
    Public ch_Jiki1_1_Shot1_7_Px() As Integer, ch_Jiki1_1_Shot1_7_Py() As Integer, ch_Jiki1_1_Shot1_7_Dx() As Integer, ch_Jiki1_1_Shot1_7_Dy() As Integer, ch_Jiki1_1_Shot1_7_Drt() As Integer, ch_Jiki1_1_Shot1_7_Dr() As Double, ch_Jiki1_1_Shot1_7_Active() As Integer _
            , ch_Jiki1_1_Shot1_7_Py_Ft As Integer, ch_Jiki1_1_Shot1_7_Py_St As Integer, ch_Jiki1_1_Shot1_7_Acnt() As Integer, ch_Jiki1_1_Shot1_7_Stf() As Integer, ch_Jiki1_1_Shot1_7_Stb(,) As Integer, ch_Jiki1_1_Shot1_7_No As Integer, ch_Jiki1_2_Shot1_7_No As Integer
    ''' <summary>
    ''' When used as an upper bound, 79 gives 80 slots, compared with 70 for ch_Jiki1_1_Shot1_1_MAX.
    ''' An index that is valid here can be out of range for the Shot1_1 arrays.
    ''' </summary>
    Public Const ch_Jiki1_1_Shot1_7_MAX As Integer = 79
    ''' <summary>
    ''' When used as an upper bound, 6 gives 7 slots, indices 0 through 6.
    ''' </summary>
    Public Const ch_Jiki1_1_Stb1_1_Shot1_7_MAX As Integer = 6
    ''' <summary>
    ''' These arrays are two-dimensional and hold Double values. ReDim Preserve can change only the
    ''' second dimension.
    ''' </summary>
    Public sp_bl_1y_Ray2_ww1_x(,) As Double, sp_bl_1y_Ray2_ww1_y(,) As Double, sp_bl_1y_Ray2_ww1_active(,) As Integer _
            , bl_Ray2_ww1_Dr(,) As Double, bl_Ray2_ww1_Dr2(,) As Double, bl_Ray2_ww1_D_Mt(,) As Double, sp_bl_1y_Ray2_ww1_rot(,) As Double, bl_Ray2_ww1_dx(,) As Double, bl_Ray2_ww1_dy(,) As Double, bl_Ray2_ww1_D_Mv(,) As Double
    ''' <summary>
    ''' In this statement, bl_Ray2_ww1_St and bl_Ray2_ww1_Set_Active are Integer, while
    ''' bl_Ray2_ww1_On and the Suugi100 arrays are Double. Values moved between them go through
    ''' Double-to-Integer rounding.
    ''' </summary>
    Public bl_Ray2_ww1_St() As Integer, bl_Ray2_ww1_Set_Active() As Integer, bl_Ray2_ww1_On() As Double, bl_Ray2_ww1_Suugi100() As Double, bl_Ray2_ww1_Suugi100_2() As Double _
            , ch_jiki1_Ray2_ww1_x() As Double, ch_jiki1_Ray2_ww1_y() As Double
    ''' <summary>
    ''' When used as an upper bound, 6 gives 7 slots, indices 0 through 6.
    ''' </summary>
    Public Const ch_Jiki1_1_Stb1_1_RayShot1_1_MAX As Integer = 6
    ''' <summary>
    ''' Here ch_Jiki1_1_Bakuhatuen1_1_0_cnt is a single Integer, while every other name in the
    ''' statement is an array.
    ''' </summary>
    Public ch_Jiki1_1_Bakuhatuen1_1_0_cnt As Integer
    ''' <summary>
    ''' When used as an upper bound, 64 gives 65 slots, indices 0 through 64.
    ''' </summary>
    Public Const ch_Jiki1_1_Bakuhatuen1_1_0_MAX As Integer = 64
    ''' <summary>
    ''' When used as an upper bound, 2 gives 3 slots, indices 0 through 2.
    ''' </summary>
    Public Const ch_Teki1_1_Toujyou_MAX As Integer = 2
    ''' <summary>
    ''' This statement declares one-dimensional Integer arrays, except ch_Teki1_1_Dr1_1, which is
    ''' Double. The continuation lines start with a comma, so each " _" is required.
    ''' </summary>
    Public ch_Teki1_1_Px() As Integer, ch_Teki1_1_Py() As Integer, ch_Teki1_1_Dx() As Integer, ch_Teki1_1_Dy() As Integer, ch_Teki1_1_BonBon() As Integer, ch_Teki1_1_BonBon_Cnt() As Integer, ch_Teki1_1_Active() As Integer _
            , ch_Teki1_1_Mrt1_1() As Integer, ch_Teki1_1_Mr1_1() As Integer _
            , ch_Teki1_1_Drt1_1() As Integer, ch_Teki1_1_Dr1_1() As Double _
            , ch_Teki1_1_Rt1_1() As Integer, ch_Teki1_1_Rot1_1() As Integer _
            , ch_Teki1_1_Rt1_2() As Integer, ch_Teki1_1_Rot1_2() As Integer _
            , ch_Teki1_1_Rt1_3() As Integer, ch_Teki1_1_Rot1_3() As Integer, ch_Teki1_1_Rt1_4() As Integer, ch_Teki1_1_Rt1_5() As Integer, ch_Teki1_1_Rt1_6() As Integer, ch_Teki1_1_Rt1_7() As Integer, ch_Teki1_1_Rt1_8() As Integer _
            , ch_Teki1_1_Sxyt1_1() As Integer _
            , ch_Teki1_1_Sx1_1() As Integer, ch_Teki1_1_Sx1_2() As Integer _
            , ch_Teki1_1_Sy1_1() As Integer, ch_Teki1_1_Sy1_2() As Integer _
            , ch_Teki1_1_BkfCt1_1() As Integer, ch_Teki1_1_BkfCnt1_1() As Integer _
            , ch_Teki1_1_Acnt1_1() As Integer, ch_Teki1_1_Acn1_1() As Integer
    ''' <summary>
    ''' When used as an upper bound, 245 gives 246 slots, indices 0 through 245.
    ''' </summary>
    Public Const ch_Teki1_1_MAX As Integer = 245
    ''' <summary>
    ''' A Const can be declared before the arrays that use it, because Visual Basic resolves member
    ''' names regardless of order.
    ''' </summary>
    Public Const ch_Teki1_1_M_Val1_1_0_MAX As Integer = 16
    ''' <summary>
    ''' When used as an upper bound, 16 gives 17 slots, indices 0 through 16.
    ''' </summary>
    Public Const ch_Teki1_1_M_Val1_1_1_MAX As Integer = 16
    ''' <summary>
    ''' When used as an upper bound, 64 gives 65 slots, indices 0 through 64.
    ''' </summary>
    Public Const ch_Teki1_1_Bakuhatuen1_1_0_MAX As Integer = 64
    ''' <summary>
    ''' When used as an upper bound, 35 gives 36 slots, indices 0 through 35. The V4, V6, V8_1 and
    ''' V36 sets all use this bound.
    ''' </summary>
    Public Const ch_Teki1_1_V4_Val0_0_0_MAX As Integer = 35
    Public Const ch_Teki1_1_V4_Val0_0_1_MAX As Integer = 35
    Public Const ch_Teki1_1_V6_Val0_0_0_MAX As Integer = 35
    ''' <summary>
    ''' When used as an upper bound, 71 gives 72 slots, which is twice the 36 slots of the V36_Val
    ''' sets.
    ''' </summary>
    Public Const ch_Teki1_1_V36_En_Val0_0_0_MAX As Integer = 71
    Public Const ch_Teki1_1_V36_En_Val0_0_1_MAX As Integer = 71
    Public Const ch_Teki1_1_V8_1_Val0_0_0_MAX As Integer = 35
    Public Const ch_Teki1_1_V36_Val0_0_0_MAX As Integer = 35
    Public Const ch_Teki1_1_V36_Val0_0_1_MAX As Integer = 35
    ''' <summary>
    ''' In the 54 sets, the arrays are one-dimensional and _cnt is a single Integer, unlike the
    ''' two-dimensional sets above.
    ''' </summary>
    Public ch_Teki1_1_54_Bakuhatuen1_1_0_cnt As Integer
    ''' <summary>
    ''' When used as an upper bound, 319 gives 320 slots, indices 0 through 319. This is the largest
    ''' bound declared here.
    ''' </summary>
    Public Const ch_Teki1_1_54_Bakuhatuen1_1_0_MAX As Integer = 319

    Public ch_Teki1_1_54_St1_V4_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' When used as an upper bound, 39 gives 40 slots, indices 0 through 39. Each St1, St2 and St3
    ''' set has its own constant with this value.
    ''' </summary>
    Public Const ch_Teki1_1_54_St1_V4_Val0_0_0_MAX As Integer = 39
    Public ch_Teki1_1_54_St2_V4_Val0_0_0_cnt As Integer
    Public Const ch_Teki1_1_54_St2_V4_Val0_0_0_MAX As Integer = 39
    Public ch_Teki1_1_54_St3_V4_Val0_0_0_cnt As Integer
    Public Const ch_Teki1_1_54_St3_V4_Val0_0_0_MAX As Integer = 39

    Public ch_Teki1_1_54_St3_V4_Val1_0_0_cnt As Integer
    Public Const ch_Teki1_1_54_St3_V4_Val1_0_0_MAX As Integer = 39

    Public ch_Teki1_1_54_St3_V100_En_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' When used as an upper bound, 99 gives 100 slots, indices 0 through 99.
    ''' </summary>
    Public Const ch_Teki1_1_54_St3_V100_En_Val0_0_0_MAX As Integer = 99
    Public ch_Teki1_1_54_St3_V100_En_Val0_0_1_cnt As Integer
    Public Const ch_Teki1_1_54_St3_V100_En_Val0_0_1_MAX As Integer = 99

    ''' <summary>
    ''' ch_Item1_1_Jiki1_1_Speed is a single Integer, while the Item1_1 arrays after it are
    ''' two-dimensional. ch_Item1_1_dr1_1 is the only Double among them.
    ''' </summary>
    Public ch_Item1_1_Jiki1_1_Speed As Integer, ch_Item1_1_x(,) As Integer, ch_Item1_1_y(,) As Integer, ch_Item1_1_dx(,) As Integer, ch_Item1_1_dy(,) As Integer, ch_Item1_1_cnt1_1(,) As Integer, ch_Item1_1_cn1_1(,) As Integer, ch_Item1_1_drt1_1(,) As Integer, ch_Item1_1_dr1_1(,) As Double, ch_Item1_1_acnt(,) As Integer _
            , ch_Item1_1_Active(,) As Integer, ch_Item1_1_Active2(,) As Integer
    ''' <summary>
    ''' When used as an upper bound, 8 gives 9 slots, indices 0 through 8.
    ''' </summary>
    Public Const ch_Item1_1_MAX As Integer = 8

    ''' <summary>
    ''' These fields are all single Integers. Like every other field in this class, they start at 0.
    ''' </summary>
    Public ch_GameOver_Scnt As Integer, ch_GameOver1_1_Px As Integer, ch_GameOver1_1_Py As Integer, ch_GameOver1_1_Dx As Integer, ch_GameOver1_1_Dy As Integer, ch_GameOver1_1_Acnt As Integer, ch_GameOver1_1_Acn As Integer _
            , ch_StaffRoll1_1_Px As Integer, ch_StaffRoll1_1_Py As Integer, ch_StaffRoll1_1_Dx As Integer, ch_StaffRoll1_1_Dy As Integer

    ''' <summary>
    ''' This field is Private, so only code inside this class can reach it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AutoPlay3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoPlayOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicStaffRollBana01 As System.Windows.Forms.PictureBox
End Class

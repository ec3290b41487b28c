' Holds the per-instance state of a Windows Forms form as private fields and builds that form.
' Besides a set of scalar Integer fields with starting values, most members come in groups of
' equally sized arrays: equal bounds let one index reach matching entries in every array of a
' group, and two- and three-dimensional groups add a second or third index. Every array is created
' by a field initializer, so all of them exist and hold zeros as soon as an instance is
' constructed, before the constructor body runs. Because Form1 is a partial class, these private
' fields are visible to every part of it.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dim at class level declares a Private instance field. Each scalar from here down to m_PAI
    ''' gets the value shown when a Form1 is constructed, and a second Form1 gets its own separate
    ''' copy of every field.
    ''' </summary>
    Dim m_Back_No As Integer = 0
    Dim m_Jiki_No As Integer = 1
    ''' <summary>
    ''' Starts at 5, while most neighbouring flags and counters start at 0 or 1. It is a plain
    ''' mutable Integer, not a Const, so any write to it lasts for the life of this form instance.
    ''' </summary>
    Dim m_Jiki_Suu As Integer = 5
    Dim m_Lock_On As Integer = 1
    Dim m_Lock_On_No As Integer = 1
    Dim m_Laser_On As Integer = 1
    Dim m_Laser_On_No As Integer = 1
    ''' <summary>
    ''' These counters all start at 0. Integer is 32-bit signed, so adding 1 per step stays in range
    ''' for 2,147,483,647 steps; one more step throws OverflowException, because Visual Basic checks
    ''' integer overflow unless the project turns those checks off.
    ''' </summary>
    Dim m_GameTime As Integer = 0
    Dim m_Score As Integer = 0
    Dim m_Gekituisuu As Integer = 0
    Dim m_Itemusuu As Integer = 0
    Dim m_CoinItemusuu As Integer = 0
    Dim m_Totalsuu As Integer = 0
    ''' <summary>
    ''' Starts at 0, the same as m_Score, so comparing the two right after construction finds them
    ''' equal.
    ''' </summary>
    Dim m_HiScore As Integer = 0
    ''' <summary>
    ''' WG1366 and HG768 hold 1366 and 768 in ordinary fields rather than Const declarations. Their
    ''' values can therefore change at run time, and code that reads them sees the current value,
    ''' not a literal fixed at compile time.
    ''' </summary>
    Dim WG1366 As Integer = 1366
    Dim HG768 As Integer = 768
    ''' <summary>
    ''' B270 starts at 440 and B480 at 600, so the numbers in their names are not their values. When
    ''' tracing arithmetic that uses them, read the initializer, not the name; for example, B480 -
    ''' B270 is 160, not 210.
    ''' </summary>
    Dim B270 As Integer = 440
    Dim B480 As Integer = 600
    Dim igs1_1 As Integer = 0
    Dim igs_max1_1 As Integer = 0
    Dim iwfs1_1 As Integer = 0
    Dim D2_1D As Integer = 1
    'Clic Down Mouse
    Dim Click_Jiki_No As Integer = 0
    Dim Click_Shot_No As Integer = 0
    ''' <summary>
    ''' Starts at 1, while m_Muteki_Mode on the next line starts at 0.
    ''' </summary>
    Dim Tenmetu As Integer = 1
    Dim m_Muteki_Mode As Integer = 0
    Dim m_SpeedUp_On As Integer = 1
    Dim m_BackFire_On As Integer = 1
    ''' <summary>
    ''' Er5550 and Er6550 start at -5550 and -6550. Like the other fields, they are mutable
    ''' Integers, so a write elsewhere in the class would change them for every later read on this
    ''' instance.
    ''' </summary>
    Dim Er5550 As Integer = -5550
    Dim Er6550 As Integer = -6550
    ''' <summary>
    ''' On_Cnt, On_Px and On_Py all start at 0, the same default an Integer field would have without
    ''' an initializer.
    ''' </summary>
    Dim On_Cnt As Integer = 0
    Dim On_Px As Integer = 0
    Dim On_Py As Integer = 0
    Dim m_Di_Blend_On As Integer = 0
    Dim m_Gage_On As Integer = 0
    Dim m_Mouse_On As Integer = 0
    ''' <summary>
    ''' m_Game_Level starts at 5, and m_Blend_Level and m_Back_Object_Level start at 2. These are
    ''' the non-zero starting values among the level fields; m_Back_Speed_Level and
    ''' m_Jiki_Speed_Level start at 0.
    ''' </summary>
    Dim m_Game_Level As Integer = 5
    Dim m_AutoPlay_On As Integer = 0
    Dim m_RePlay_Memo_On As Integer = 0
    Dim m_RePlay_On As Integer = 0
    Dim m_Teki_Bakuen_On As Integer = 1
    Dim m_Blend_Level As Integer = 2
    Dim m_Back_Speed_Level As Integer = 0
    Dim m_Back_Object_Level As Integer = 2
    Dim m_Jiki_Speed_Level As Integer = 0
    Dim m_Itemu_On As Integer = 1
    Dim m_Jiki_BladeCircle As Integer = 1
    Dim m_Jiki1_1_Tenmetu1_1 As Integer = 0
    Dim m_StaffRoll_On As Integer = 1
    ''' <summary>
    ''' Copies Math.PI, the Double nearest to pi (3.141592653589793), into an instance field.
    ''' Math.PI is itself a constant, so reading this field gives the same value unless something
    ''' assigns to it.
    ''' </summary>
    Dim m_PAI As Double = Math.PI

    ''' <summary>
    ''' In Visual Basic, New Integer(69) {} gives an upper bound of 69, which means 70 elements
    ''' indexed 0 to 69. Every array in this group has that bound, so one index i picks matching
    ''' entries across the group, and index 70 throws IndexOutOfRangeException.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Px() As Integer = New Integer(69) {}
    Dim ch_Jiki1_1_Shot1_1_Py() As Integer = New Integer(69) {}
    Dim ch_Jiki1_1_Shot1_1_Dx() As Integer = New Integer(69) {}
    Dim ch_Jiki1_1_Shot1_1_Dy() As Integer = New Integer(69) {}
    Dim ch_Jiki1_1_Shot1_1_Drt() As Integer = New Integer(69) {}
    ''' <summary>
    ''' This is the only Double array in the group; the rest are Integer. Assigning one of its
    ''' elements to an Integer rounds to the nearest whole number, with ties going to the even one
    ''' (2.5 becomes 2, 3.5 becomes 4). Under Option Strict On, that assignment needs an explicit
    ''' CInt.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Dr() As Double = New Double(69) {}
    Dim ch_Jiki1_1_Shot1_1_Active() As Integer = New Integer(69) {}
    Dim ch_Jiki1_1_Shot1_1_Acnt() As Integer = New Integer(69) {}
    Dim ch_Jiki1_1_Shot1_1_Stf() As Integer = New Integer(69) {}
    ''' <summary>
    ''' Two-dimensional array of 70 by 246, or 17,220 elements. The first index shares the 0 to 69
    ''' range of the one-dimensional arrays above, and the second runs 0 to 245.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Stb(,) As Integer = New Integer(69, 245) {}
    Dim ch_Jiki1_1_Shot1_1_No As Integer = 1
    Dim ch_Jiki1_2_Shot1_1_No As Integer = 1
    ''' <summary>
    ''' Each of these six arrays is 246 by 70 by 7, or 120,540 Integers, about 482 KB. The
    ''' dimensions come in the reverse order of ch_Jiki1_1_Shot1_1_Stb: here the 0 to 245 index is
    ''' first and the 0 to 69 index is second. The third index runs 0 to 6.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Px(,,) As Integer = New Integer(245, 69, 6) {}
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Py(,,) As Integer = New Integer(245, 69, 6) {}
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dx(,,) As Integer = New Integer(245, 69, 6) {}
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dy(,,) As Integer = New Integer(245, 69, 6) {}
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Active(,,) As Integer = New Integer(245, 69, 6) {}
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(,,) As Integer = New Integer(245, 69, 6) {}
    ''' <summary>
    ''' Same field layout as the Shot1_1 group above, but with upper bound 79, giving 80 elements.
    ''' An index valid here, such as 75, is out of range for the Shot1_1 arrays, which stop at 69.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_7_Px() As Integer = New Integer(79) {}
    Dim ch_Jiki1_1_Shot1_7_Py() As Integer = New Integer(79) {}
    Dim ch_Jiki1_1_Shot1_7_Dx() As Integer = New Integer(79) {}
    Dim ch_Jiki1_1_Shot1_7_Dy() As Integer = New Integer(79) {}
    Dim ch_Jiki1_1_Shot1_7_Drt() As Integer = New Integer(79) {}
    Dim ch_Jiki1_1_Shot1_7_Dr() As Double = New Double(79) {}
    Dim ch_Jiki1_1_Shot1_7_Active() As Integer = New Integer(79) {}
    Dim ch_Jiki1_1_Shot1_7_Acnt() As Integer = New Integer(79) {}
    Dim ch_Jiki1_1_Shot1_7_Stf() As Integer = New Integer(79) {}
    ''' <summary>
    ''' Two-dimensional array of 80 by 246, or 19,680 elements. The first index shares the 0 to 79
    ''' range of this group.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_7_Stb(,) As Integer = New Integer(79, 245) {}
    Dim ch_Jiki1_1_Shot1_7_No As Integer = 1
    Dim ch_Jiki1_2_Shot1_7_No As Integer = 1
    ''' <summary>
    ''' Each of these six arrays is 246 by 80 by 7, or 137,760 Integers, about 551 KB. Together with
    ''' the six Shot1_1 three-dimensional arrays, that is 1,549,800 Integers, about 6.2 MB,
    ''' allocated as soon as the form is constructed.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_7_Px(,,) As Integer = New Integer(245, 79, 6) {}
    Dim ch_Jiki1_1_Stb1_1_Shot1_7_Py(,,) As Integer = New Integer(245, 79, 6) {}
    Dim ch_Jiki1_1_Stb1_1_Shot1_7_Dx(,,) As Integer = New Integer(245, 79, 6) {}
    Dim ch_Jiki1_1_Stb1_1_Shot1_7_Dy(,,) As Integer = New Integer(245, 79, 6) {}
    Dim ch_Jiki1_1_Stb1_1_Shot1_7_Active(,,) As Integer = New Integer(245, 79, 6) {}
    Dim ch_Jiki1_1_Stb1_1_Shot1_7_Sxyct(,,) As Integer = New Integer(245, 79, 6) {}
    ''' <summary>
    ''' Two-dimensional arrays of 246 by 22, or 5,412 elements, with indices 0 to 245 and 0 to 21.
    ''' Most are Double; sp_bl_1y_Ray2_ww1_active is Integer, so mixing it with the others in
    ''' arithmetic widens it to Double.
    ''' </summary>
    Dim sp_bl_1y_Ray2_ww1_x(,) As Double = New Double(245, 21) {}
    Dim sp_bl_1y_Ray2_ww1_y(,) As Double = New Double(245, 21) {}
    Dim sp_bl_1y_Ray2_ww1_active(,) As Integer = New Integer(245, 21) {}
    Dim bl_Ray2_ww1_Dr(,) As Double = New Double(245, 21) {}
    Dim bl_Ray2_ww1_Dr2(,) As Double = New Double(245, 21) {}
    Dim bl_Ray2_ww1_D_Mt(,) As Double = New Double(245, 21) {}
    Dim sp_bl_1y_Ray2_ww1_rot(,) As Double = New Double(245, 21) {}
    Dim bl_Ray2_ww1_dx(,) As Double = New Double(245, 21) {}
    Dim bl_Ray2_ww1_dy(,) As Double = New Double(245, 21) {}
    Dim bl_Ray2_ww1_D_Mv(,) As Double = New Double(245, 21) {}
    ''' <summary>
    ''' One-dimensional arrays of 246 elements, matching the first dimension of the Ray2 arrays
    ''' above. bl_Ray2_ww1_St and bl_Ray2_ww1_Set_Active are Integer, while bl_Ray2_ww1_On and the
    ''' two Suugi100 arrays are Double.
    ''' </summary>
    Dim bl_Ray2_ww1_St() As Integer = New Integer(245) {}
    Dim bl_Ray2_ww1_Set_Active() As Integer = New Integer(245) {}
    Dim bl_Ray2_ww1_On() As Double = New Double(245) {}
    Dim bl_Ray2_ww1_Suugi100() As Double = New Double(245) {}
    Dim bl_Ray2_ww1_Suugi100_2() As Double = New Double(245) {}
    ''' <summary>
    ''' Double arrays of 246 elements, indexed 0 to 245 like the first dimension of the Ray2 arrays.
    ''' </summary>
    Dim ch_jiki1_Ray2_ww1_x() As Double = New Double(245) {}
    Dim ch_jiki1_Ray2_ww1_y() As Double = New Double(245) {}
    ''' <summary>
    ''' Each of these six Integer arrays is 246 by 22 by 7, or 37,884 elements. The first two
    ''' dimensions match the 246 by 22 Ray2 arrays, and the last matches the 0 to 6 index of the
    ''' Stb1_1 shot arrays.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Px(,,) As Integer = New Integer(245, 21, 6) {}
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Py(,,) As Integer = New Integer(245, 21, 6) {}
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Dx(,,) As Integer = New Integer(245, 21, 6) {}
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Dy(,,) As Integer = New Integer(245, 21, 6) {}
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Active(,,) As Integer = New Integer(245, 21, 6) {}
    Dim ch_Jiki1_1_Stb1_1_RayShot1_1_Sxyct(,,) As Integer = New Integer(245, 21, 6) {}
    ''' <summary>
    ''' Five Integer arrays of 246 elements each, indexed 0 to 245. Because the bounds are equal,
    ''' one index reaches matching entries in all five.
    ''' </summary>
    Dim ch_Jiki1_1_Lock1_1_x() As Integer = New Integer(245) {}
    Dim ch_Jiki1_1_Lock1_1_y() As Integer = New Integer(245) {}
    Dim ch_Jiki1_1_Lock1_1_cnt() As Integer = New Integer(245) {}
    Dim ch_Jiki1_1_Lock1_1_cn() As Integer = New Integer(245) {}
    Dim ch_Jiki1_1_Lock1_1_Active() As Integer = New Integer(245) {}
    ''' <summary>
    ''' A ten-array pattern with 65 elements each (0 to 64): x, y, dx, dy, dr, drt, acnt, bonbon,
    ''' bonbon_cnt, active. The Teki Bakuhatuen, M_Val and V groups below repeat the same ten names;
    ''' most of them add a leading 0 to 245 dimension. Only dr is Double.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_x() As Integer = New Integer(64) {}
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_y() As Integer = New Integer(64) {}
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dx() As Integer = New Integer(64) {}
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dy() As Integer = New Integer(64) {}
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dr() As Double = New Double(64) {}
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_drt() As Integer = New Integer(64) {}
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_acnt() As Integer = New Integer(64) {}
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon() As Integer = New Integer(64) {}
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon_cnt() As Integer = New Integer(64) {}
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_active() As Integer = New Integer(64) {}
    ''' <summary>
    ''' Most Toujyou arrays have 3 elements, indexed 0 to 2. ch_Teki1_1_Toujyou_BkfCnt1_1 and
    ''' ch_Teki1_1_Toujyou_BkfCn1_1 have 246, so an index such as 5 is valid for those two but
    ''' throws for the rest of this group.
    ''' </summary>
    Dim ch_Teki1_1_Toujyou_Px() As Integer = New Integer(2) {}
    Dim ch_Teki1_1_Toujyou_Py() As Integer = New Integer(2) {}
    Dim ch_Teki1_1_Toujyou_Dx() As Integer = New Integer(2) {}
    Dim ch_Teki1_1_Toujyou_Dy() As Integer = New Integer(2) {}
    Dim ch_Teki1_1_Toujyou_Mrt1_1() As Integer = New Integer(2) {}
    Dim ch_Teki1_1_Toujyou_Mr1_1() As Integer = New Integer(2) {}
    Dim ch_Teki1_1_Toujyou_Drt1_1() As Integer = New Integer(2) {}
    Dim ch_Teki1_1_Toujyou_Dr1_1() As Double = New Double(2) {}
    Dim ch_Teki1_1_Toujyou_BkfCnt1_1() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Toujyou_BkfCn1_1() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Toujyou_BonBon() As Integer = New Integer(2) {}
    Dim ch_Teki1_1_Toujyou_BonBon_Cnt() As Integer = New Integer(2) {}
    Dim ch_Teki1_1_Toujyou_Active() As Integer = New Integer(2) {}
    ''' <summary>
    ''' One-dimensional arrays of 246 elements, indexed 0 to 245. Every one-dimensional Teki array
    ''' from here to ch_Teki1_1_Acn1_1 has this same bound.
    ''' </summary>
    Dim ch_Teki1_1_Px() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Py() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Dx() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Dy() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_BonBon() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_BonBon_Cnt() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Active() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Mrt1_1() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Mr1_1() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Drt1_1() As Integer = New Integer(245) {}
    ''' <summary>
    ''' The Double member among the Teki per-slot arrays. As with other Dr arrays, assigning it to
    ''' an Integer rounds ties to even.
    ''' </summary>
    Dim ch_Teki1_1_Dr1_1() As Double = New Double(245) {}
    ''' <summary>
    ''' Rt1_1 to Rt1_3 each have a matching Rot array. Rt1_4 to Rt1_8 have none, and all of them
    ''' share the 0 to 245 bound.
    ''' </summary>
    Dim ch_Teki1_1_Rt1_1() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Rot1_1() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Rt1_2() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Rot1_2() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Rt1_3() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Rot1_3() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Rt1_4() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Rt1_5() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Rt1_6() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Rt1_7() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Rt1_8() As Integer = New Integer(245) {}
    ''' <summary>
    ''' Sxyt1_1, Sx1_1, Sx1_2, Sy1_1 and Sy1_2 all have 246 Integer elements, so one index reaches
    ''' matching entries in all five.
    ''' </summary>
    Dim ch_Teki1_1_Sxyt1_1() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Sx1_1() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Sx1_2() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Sy1_1() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Sy1_2() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_BkfCt1_1() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_BkfCnt1_1() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Acnt1_1() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_Acn1_1() As Integer = New Integer(245) {}
    ''' <summary>
    ''' Each array is 246 by 17, or 4,182 elements, with indices 0 to 245 and 0 to 16. The ten
    ''' arrays follow the x, y, dx, dy, dr, drt, acnt, bonbon, bonbon_cnt, active pattern.
    ''' </summary>
    Dim ch_Teki1_1_M_Val1_1_0_x(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_0_y(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_0_dx(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_0_dy(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_0_dr(,) As Double = New Double(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_0_drt(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_0_acnt(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_0_bonbon(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_0_bonbon_cnt(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_0_active(,) As Integer = New Integer(245, 16) {}
    ''' <summary>
    ''' One-dimensional array of 246 elements, one per value of the first index of the 246 by 17
    ''' M_Val1_1_0 arrays. Each row of those arrays therefore has one Integer here beside it.
    ''' </summary>
    Dim ch_Teki1_1_M_Val1_1_0_cnt() As Integer = New Integer(245) {}
    ''' <summary>
    ''' The M_Val1_1_1 set has the same names, types and bounds as M_Val1_1_0 but is a separate set
    ''' of arrays, so a write to one set never changes the other.
    ''' </summary>
    Dim ch_Teki1_1_M_Val1_1_1_x(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_1_y(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_1_dx(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_1_dy(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_1_dr(,) As Double = New Double(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_1_drt(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_1_acnt(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_1_bonbon(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_1_bonbon_cnt(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_1_active(,) As Integer = New Integer(245, 16) {}
    Dim ch_Teki1_1_M_Val1_1_1_cnt() As Integer = New Integer(245) {}
    ''' <summary>
    ''' Ten arrays of 246 by 65, or 15,990 elements each. The inner 0 to 64 range matches the
    ''' 65-element ch_Jiki1_1_Bakuhatuen1_1_0 arrays, with an added leading 0 to 245 index.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_x(,) As Integer = New Integer(245, 64) {}
    Dim ch_Teki1_1_Bakuhatuen1_1_0_y(,) As Integer = New Integer(245, 64) {}
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dx(,) As Integer = New Integer(245, 64) {}
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dy(,) As Integer = New Integer(245, 64) {}
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dr(,) As Double = New Double(245, 64) {}
    Dim ch_Teki1_1_Bakuhatuen1_1_0_drt(,) As Integer = New Integer(245, 64) {}
    Dim ch_Teki1_1_Bakuhatuen1_1_0_acnt(,) As Integer = New Integer(245, 64) {}
    Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon(,) As Integer = New Integer(245, 64) {}
    Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon_cnt(,) As Integer = New Integer(245, 64) {}
    Dim ch_Teki1_1_Bakuhatuen1_1_0_active(,) As Integer = New Integer(245, 64) {}
    ''' <summary>
    ''' One Integer per value of the 0 to 245 first index of the Teki Bakuhatuen arrays above.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_cnt() As Integer = New Integer(245) {}
    ''' <summary>
    ''' Ten arrays of 246 by 36, or 8,856 elements each, with an inner range of 0 to 35. The V4, V6,
    ''' V8_1 and V36 sets all use this 36-wide inner dimension; the V36_En sets use 72.
    ''' </summary>
    Dim ch_Teki1_1_V4_Val0_0_0_x(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_0_y(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_0_dx(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_0_dy(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_0_dr(,) As Double = New Double(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_0_drt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_0_acnt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_0_bonbon(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_0_bonbon_cnt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_0_active(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_0_cnt() As Integer = New Integer(245) {}
    ''' <summary>
    ''' Same names, types and bounds as the V4_Val0_0_0 set, with separate storage, plus its own cnt
    ''' array of 246.
    ''' </summary>
    Dim ch_Teki1_1_V4_Val0_0_1_x(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_1_y(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_1_dx(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_1_dy(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_1_dr(,) As Double = New Double(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_1_drt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_1_acnt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_1_bonbon(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_1_bonbon_cnt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_1_active(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V4_Val0_0_1_cnt() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_V6_Val0_0_0_x(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V6_Val0_0_0_y(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V6_Val0_0_0_dx(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V6_Val0_0_0_dy(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V6_Val0_0_0_dr(,) As Double = New Double(245, 35) {}
    Dim ch_Teki1_1_V6_Val0_0_0_drt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V6_Val0_0_0_acnt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V6_Val0_0_0_bonbon(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V6_Val0_0_0_bonbon_cnt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V6_Val0_0_0_active(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V6_Val0_0_0_cnt() As Integer = New Integer(245) {}
    ''' <summary>
    ''' The V36_En arrays are 246 by 72, or 17,712 elements each, so their inner index runs 0 to 71.
    ''' This is twice the width of the V36_Val arrays further down, which stop at 35 even though the
    ''' name carries the same number.
    ''' </summary>
    Dim ch_Teki1_1_V36_En_Val0_0_0_x(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_0_y(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_0_dx(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_0_dy(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_0_dr(,) As Double = New Double(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_0_drt(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_0_acnt(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_0_bonbon(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_0_bonbon_cnt(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_0_active(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_0_cnt() As Integer = New Integer(245) {}
    ''' <summary>
    ''' The second V36_En set has the same 246 by 72 shape as the first and its own cnt array, sized
    ''' to the 0 to 245 first index.
    ''' </summary>
    Dim ch_Teki1_1_V36_En_Val0_0_1_x(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_1_y(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_1_dx(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_1_dy(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_1_dr(,) As Double = New Double(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_1_drt(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_1_acnt(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_1_bonbon(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_1_bonbon_cnt(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_1_active(,) As Integer = New Integer(245, 71) {}
    Dim ch_Teki1_1_V36_En_Val0_0_1_cnt() As Integer = New Integer(245) {}
    ''' <summary>
    ''' V8_1 uses the same 246 by 36 shape as V4 and V6.
    ''' </summary>
    Dim ch_Teki1_1_V8_1_Val0_0_0_x(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V8_1_Val0_0_0_y(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V8_1_Val0_0_0_dx(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V8_1_Val0_0_0_dy(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V8_1_Val0_0_0_dr(,) As Double = New Double(245, 35) {}
    Dim ch_Teki1_1_V8_1_Val0_0_0_drt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V8_1_Val0_0_0_acnt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V8_1_Val0_0_0_bonbon(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V8_1_Val0_0_0_bonbon_cnt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V8_1_Val0_0_0_active(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V8_1_Val0_0_0_cnt() As Integer = New Integer(245) {}
    ''' <summary>
    ''' V36_Val arrays are 246 by 36, so an inner index such as 50, which is valid for the V36_En
    ''' arrays, throws here.
    ''' </summary>
    Dim ch_Teki1_1_V36_Val0_0_0_x(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_0_y(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_0_dx(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_0_dy(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_0_dr(,) As Double = New Double(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_0_drt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_0_acnt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_0_bonbon(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_0_active(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_0_cnt() As Integer = New Integer(245) {}
    Dim ch_Teki1_1_V36_Val0_0_1_x(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_1_y(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_1_dx(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_1_dy(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_1_dr(,) As Double = New Double(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_1_drt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_1_acnt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_1_bonbon(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_1_active(,) As Integer = New Integer(245, 35) {}
    Dim ch_Teki1_1_V36_Val0_0_1_cnt() As Integer = New Integer(245) {}
    ''' <summary>
    ''' One-dimensional arrays of 320 elements, indexed 0 to 319, with no leading 0 to 245 index.
    ''' This differs from the two-dimensional ch_Teki1_1_Bakuhatuen1_1_0 arrays, which have 246 rows
    ''' of 65.
    ''' </summary>
    Dim ch_Teki1_1_54_Bakuhatuen1_1_0_x() As Integer = New Integer(319) {}
    Dim ch_Teki1_1_54_Bakuhatuen1_1_0_y() As Integer = New Integer(319) {}
    Dim ch_Teki1_1_54_Bakuhatuen1_1_0_dx() As Integer = New Integer(319) {}
    Dim ch_Teki1_1_54_Bakuhatuen1_1_0_dy() As Integer = New Integer(319) {}
    Dim ch_Teki1_1_54_Bakuhatuen1_1_0_dr() As Double = New Double(319) {}
    Dim ch_Teki1_1_54_Bakuhatuen1_1_0_drt() As Integer = New Integer(319) {}
    Dim ch_Teki1_1_54_Bakuhatuen1_1_0_acnt() As Integer = New Integer(319) {}
    Dim ch_Teki1_1_54_Bakuhatuen1_1_0_bonbon() As Integer = New Integer(319) {}
    Dim ch_Teki1_1_54_Bakuhatuen1_1_0_bonbon_cnt() As Integer = New Integer(319) {}
    Dim ch_Teki1_1_54_Bakuhatuen1_1_0_active() As Integer = New Integer(319) {}
    ''' <summary>
    ''' The St1, St2 and St3 V4 sets each hold 40 elements, indexed 0 to 39, in the same ten-array
    ''' pattern. Each set is independent storage.
    ''' </summary>
    Dim ch_Teki1_1_54_St1_V4_Val0_0_0_x() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St1_V4_Val0_0_0_y() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St1_V4_Val0_0_0_dx() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St1_V4_Val0_0_0_dy() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St1_V4_Val0_0_0_dr() As Double = New Double(39) {}
    Dim ch_Teki1_1_54_St1_V4_Val0_0_0_drt() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St1_V4_Val0_0_0_acnt() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St1_V4_Val0_0_0_bonbon() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St1_V4_Val0_0_0_bonbon_cnt() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St1_V4_Val0_0_0_active() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St2_V4_Val0_0_0_x() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St2_V4_Val0_0_0_y() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St2_V4_Val0_0_0_dx() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St2_V4_Val0_0_0_dy() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St2_V4_Val0_0_0_dr() As Double = New Double(39) {}
    Dim ch_Teki1_1_54_St2_V4_Val0_0_0_drt() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St2_V4_Val0_0_0_acnt() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St2_V4_Val0_0_0_bonbon() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St2_V4_Val0_0_0_bonbon_cnt() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St2_V4_Val0_0_0_active() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val0_0_0_x() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val0_0_0_y() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val0_0_0_dx() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val0_0_0_dy() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val0_0_0_dr() As Double = New Double(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val0_0_0_drt() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val0_0_0_acnt() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val0_0_0_bonbon() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val0_0_0_bonbon_cnt() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val0_0_0_active() As Integer = New Integer(39) {}
    ''' <summary>
    ''' Val1_0_0 has the same 40-element shape as the Val0_0_0 set for St3, in separate arrays.
    ''' </summary>
    Dim ch_Teki1_1_54_St3_V4_Val1_0_0_x() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val1_0_0_y() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val1_0_0_dx() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val1_0_0_dy() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val1_0_0_dr() As Double = New Double(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val1_0_0_drt() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val1_0_0_acnt() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val1_0_0_bonbon() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val1_0_0_bonbon_cnt() As Integer = New Integer(39) {}
    Dim ch_Teki1_1_54_St3_V4_Val1_0_0_active() As Integer = New Integer(39) {}
    ''' <summary>
    ''' Two sets of 100 elements each, indexed 0 to 99. Unlike the two-dimensional V36_En arrays,
    ''' these have no leading per-row index.
    ''' </summary>
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_0_x() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_0_y() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_0_dx() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_0_dy() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_0_dr() As Double = New Double(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_0_drt() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_0_acnt() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_0_bonbon() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_0_bonbon_cnt() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_0_active() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_1_x() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_1_y() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_1_dx() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_1_dy() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_1_dr() As Double = New Double(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_1_drt() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_1_acnt() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_1_bonbon() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_1_bonbon_cnt() As Integer = New Integer(99) {}
    Dim ch_Teki1_1_54_St3_V100_En_Val0_0_1_active() As Integer = New Integer(99) {}
    ''' <summary>
    ''' Scalar Integer starting at 0. It is not an array like the other ch_Item1_1 members.
    ''' </summary>
    Dim ch_Item1_1_Jiki1_1_Speed As Integer = 0
    ''' <summary>
    ''' Item arrays are 246 by 9, or 2,214 elements, with indices 0 to 245 and 0 to 8. All of them
    ''' share these bounds, so one pair of indices reaches matching entries in each.
    ''' </summary>
    Dim ch_Item1_1_x(,) As Integer = New Integer(245, 8) {}
    Dim ch_Item1_1_y(,) As Integer = New Integer(245, 8) {}
    Dim ch_Item1_1_dx(,) As Integer = New Integer(245, 8) {}
    Dim ch_Item1_1_dy(,) As Integer = New Integer(245, 8) {}
    Dim ch_Item1_1_cnt1_1(,) As Integer = New Integer(245, 8) {}
    Dim ch_Item1_1_cn1_1(,) As Integer = New Integer(245, 8) {}
    Dim ch_Item1_1_drt1_1(,) As Integer = New Integer(245, 8) {}
    ''' <summary>
    ''' The only Double among the Item arrays. Assigning its values to an Integer rounds them, with
    ''' ties going to the even number.
    ''' </summary>
    Dim ch_Item1_1_dr1_1(,) As Double = New Double(245, 8) {}
    Dim ch_Item1_1_acnt(,) As Integer = New Integer(245, 8) {}
    Dim ch_Item1_1_Active(,) As Integer = New Integer(245, 8) {}
    ''' <summary>
    ''' A second, separate array with the same 246 by 9 shape as ch_Item1_1_Active. A write to one
    ''' never changes the other.
    ''' </summary>
    Dim ch_Item1_1_Active2(,) As Integer = New Integer(245, 8) {}
    ''' <summary>
    ''' Scalar counter starting at 0, declared last among the fields, so its initializer runs after
    ''' all the array allocations above.
    ''' </summary>
    Dim ch_GameOver_Scnt As Integer = 0

    ''' <summary>
    ''' Visual Basic runs the implicit Form base constructor first, then every field initializer
    ''' above in declaration order, then this body. So all arrays already exist and hold zeros
    ''' before InitializeComponent is called, and any statement added after that call runs only once
    ''' it returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

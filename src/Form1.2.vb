Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared with Dim, so this field, like every field here, is Private to Form1 yet visible in
    ''' every partial part of the class. It is a variable, not a Const, so code can reassign it at
    ''' run time. It also plays no part in the array bounds below, which use named MAX values or
    ''' literals.
    ''' </summary>
    Dim WG1366 As Integer = 1366
    ''' <summary>
    ''' This pairs with WG1366 above. CanvasWork takes its size from B1280 and B720, not from these
    ''' two, so changing either number leaves the bitmap at its size.
    ''' </summary>
    Dim HG768 As Integer = 768

    ''' <summary>
    ''' This copies the value of B1280 once, when the form is constructed. Because it is an Integer,
    ''' it does not follow later changes to B1280. The number in the field's name does not set its
    ''' value.
    ''' </summary>
    Dim BW640 As Integer = B1280
    ''' <summary>
    ''' This copies B720 once at construction, in the same way as the width above.
    ''' </summary>
    Dim BH360 As Integer = B720
    ''' <summary>
    ''' As with BW640, the number in the name is not the value: this starts at 1450. It is a plain
    ''' Integer field, so later assignments can move it anywhere, and nothing keeps it in step with
    ''' its name.
    ''' </summary>
    Dim Suu1000 As Integer = 1450

#Disable Warning BC42105 ' 関数はすべてのコード パスで値を返しません。
    Dim CanvasWork As New Bitmap(B1280, B720)
#Enable Warning BC42105 ' 関数はすべてのコード パスで値を返しません。

''' <summary>
''' m_Back_No starts at 0 while m_Game_No starts at 1. Like the other numbered fields below, these
''' are Integer rather than an Enum, so any whole number can be stored and nothing at this level
''' limits them to a set of valid choices.
''' </summary>
Dim m_Back_No As Integer = 0
Dim m_Game_No As Integer = 1

''' <summary>
''' m_Jiki_No starts at 1 and m_Jiki_Suu at 10. They are independent fields, and assigning one never
''' adjusts the other.
''' </summary>
Dim m_Jiki_No As Integer = 1
Dim m_Jiki_Suu As Integer = 10
''' <summary>
''' Several fields in this list, such as this one, m_Lock_Mk, m_Laser_On and m_Score_On, start at 1
''' and are Integers where a Boolean might serve. A Visual Basic condition such as If m_Laser_On
''' Then treats any nonzero value as True, so 2 or -1 still passes that test. A comparison written
''' as = 1 does not.
''' </summary>
Dim m_Jiki_Suu_Gage_On As Integer = 1

''' <summary>
''' m_Lock_Mk and m_Lock_Mk_No both start at 1, as do the m_Laser_On pair below. Each pair is two
''' separate fields, and changing one leaves its partner as it was.
''' </summary>
Dim m_Lock_Mk As Integer = 1
Dim m_Lock_Mk_No As Integer = 1

Dim m_Laser_On As Integer = 1
Dim m_Laser_On_No As Integer = 1

''' <summary>
''' m_GameTime is the only field in this list that starts below zero. A check such as m_GameTime
''' &gt;= 0 is therefore False at construction, and counting up by one from -1600 takes 1,600 steps
''' to reach 0.
''' </summary>
Dim m_GameTime As Integer = -1600

''' <summary>
''' VB checks Integer arithmetic for overflow by default. A score pushed past 2,147,483,647 throws
''' OverflowException instead of wrapping, and the same holds for the other Integer counters here.
''' </summary>
Dim m_Score As Integer = 0
''' <summary>
''' m_HiScore is a separate field from m_Score. Nothing here copies one into the other, so the high
''' score changes only where code assigns it, and it follows the same checked-overflow rule.
''' </summary>
Dim m_HiScore As Integer = 0
''' <summary>
''' The three _p1 to _p3 scores and the three high scores after them are six distinct Integers, not
''' an array. Code that treats them alike must name each one, because a loop over an index cannot
''' reach them.
''' </summary>
Dim m_Score_p1 As Integer = 0
Dim m_Score_p2 As Integer = 0
Dim m_Score_p3 As Integer = 0
Dim m_HiScore_p1 As Integer = 0
Dim m_HiScore_p2 As Integer = 0
Dim m_HiScore_p3 As Integer = 0
''' <summary>
''' m_Score_On starts at 1, unlike the score values above, which all start at 0.
''' </summary>
Dim m_Score_On As Integer = 1

''' <summary>
''' These five counters all start at 0. m_Totalsuu is a field of its own, not computed from the four
''' before it, so it equals their sum only if code updates it alongside them. For example, adding 1
''' to m_Gekituisuu leaves m_Totalsuu unchanged.
''' </summary>
Dim m_Gekituisuu As Integer = 0
Dim m_Itemusuu As Integer = 0
Dim m_CoinItemusuu As Integer = 0
Dim m_Bladesuu As Integer = 0
Dim m_Totalsuu As Integer = 0

''' <summary>
''' igs1_1 starts at 2 while igs_max1_1 starts at 0. A comparison such as igs1_1 &gt; igs_max1_1 is
''' therefore True before any other code has assigned either field.
''' </summary>
Dim igs1_1 As Integer = 2
Dim igs_max1_1 As Integer = 0
Dim iwfs1_1 As Integer = 0
''' <summary>
''' D2_1D starts at 1 and Tenmetu at 0. Both are plain Integers, and no range is enforced on them
''' here.
''' </summary>
Dim D2_1D As Integer = 1
Dim Tenmetu As Integer = 0

''' <summary>
''' These three start at 1. Like every field in this class, they are read and written directly from
''' anywhere in Form1. None is wrapped in a property, so no assignment passes through a check.
''' </summary>
Dim m_SpeedUp_On As Integer = 1
Dim m_Shot_Bakuen_On As Integer = 1
Dim m_Teki_Bakuen_On As Integer = 1

''' <summary>
''' m_Muteki_On starts at 0, unlike the _On fields above that start at 1, so a plain If m_Muteki_On
''' Then test is False at construction.
''' </summary>
Dim m_Muteki_On As Integer = 0
''' <summary>
''' Click_Shot_No and Click_Jiki_No begin at 0, the lowest index of the zero-based arrays in this
''' class. If either is used to index the shot or ch_Jiki1_1 arrays, it has to stay within that
''' array's inclusive upper bound, or the access throws IndexOutOfRangeException.
''' </summary>
Dim Click_Shot_No As Integer = 0
Dim Click_Jiki_No As Integer = 0
''' <summary>
''' m_Gage_On starts at 0 like m_Muteki_On, while m_W_Back_02_On on the next line starts at 1.
''' </summary>
Dim m_Gage_On As Integer = 0
Dim m_W_Back_02_On As Integer = 1
''' <summary>
''' On_Cnt, On_Px and On_Py begin at 0. Because they are Integer, a Double stored into On_Px or
''' On_Py loses its fraction. With Option Strict off, that implicit conversion rounds to the nearest
''' whole number and sends a tie to the even one, so 2.5 becomes 2 and 3.5 becomes 4. With Option
''' Strict on, the assignment needs an explicit conversion.
''' </summary>
Dim On_Cnt As Integer = 0
Dim On_Px As Integer = 0
Dim On_Py As Integer = 0
Dim m_Di_Blend_On As Integer = 0
Dim m_Filter_On As Integer = 0
''' <summary>
''' m_Game_Level starts at 3, the same as m_Jiki_Lock_Laser_Level below, while m_Item_Level starts
''' at 5. None of the three has bounds placed on it here.
''' </summary>
Dim m_Game_Level As Integer = 3

Dim m_Jiki_Lock_Laser_Level As Integer = 3
''' <summary>
''' m_Itemu_On starts at 1, so it reads as nonzero at construction, unlike m_Muteki_On and m_Gage_On
''' above.
''' </summary>
Dim m_Itemu_On As Integer = 1
Dim m_Item_Level As Integer = 5

''' <summary>
''' m_Mouse_Play_On starts at 1 and m_AutoPlay_On at 0, so of the two only the first reads as
''' nonzero at construction.
''' </summary>
Dim m_Mouse_Play_On As Integer = 1
Dim m_AutoPlay_On As Integer = 0
''' <summary>
''' The four Keys_ fields are Integers of their own, distinct from members of the
''' System.Windows.Forms.Keys enumeration such as Keys.Up. The underscore makes each one a separate
''' identifier, so there is no clash, and all four start at 0.
''' </summary>
Dim Keys_Up As Integer = 0
Dim Keys_Down As Integer = 0
Dim Keys_Left As Integer = 0
Dim Keys_Right As Integer = 0

''' <summary>
''' m_4_FramCg_On and m_Kz_Staff_Roll_On start at 1, while m_Version_No on the following line starts
''' at 0.
''' </summary>
Dim m_4_FramCg_On As Integer = 1
Dim m_Kz_Staff_Roll_On As Integer = 1
Dim m_Version_No As Integer = 0

''' <summary>
''' These four arrays share the bound 12, giving 13 entries each.
''' </summary>
Dim ch_Back4_0_0_O_B00_Px(ch_Back4_0_0_O_B00_MAX) As Integer
''' <summary>
''' Each index i names one entry across Px, Py, Dx and Dy, so the four must be read and written with
''' the same i. All four are Integer, so Px(i) + Dx(i) always gives a whole number, and no fraction
''' builds up across repeated additions.
''' </summary>
Dim ch_Back4_0_0_O_B00_Py(ch_Back4_0_0_O_B00_MAX) As Integer
Dim ch_Back4_0_0_O_B00_Dx(ch_Back4_0_0_O_B00_MAX) As Integer
Dim ch_Back4_0_0_O_B00_Dy(ch_Back4_0_0_O_B00_MAX) As Integer

''' <summary>
''' An upper bound of 349 gives 350 shot slots, indices 0 to 349, and the arrays down to
''' ch_Jiki1_1_Shot1_1_Dr share that bound. A resize has to change all of them together. Otherwise
''' an index that is valid in one can throw IndexOutOfRangeException in another.
''' </summary>
Dim ch_Jiki1_1_Shot1_1_Px(ch_Jiki1_1_Shot1_1_MAX) As Integer
''' <summary>
''' Shot slot i is described by Px and Py, by Dx and Dy, and by the Active, Stf, Ant, Drt and Dr
''' entries with the same i. Every element is zero when the array is allocated, so Active(i) reads 0
''' for every slot before any code writes it.
''' </summary>
Dim ch_Jiki1_1_Shot1_1_Py(ch_Jiki1_1_Shot1_1_MAX) As Integer
''' <summary>
''' Because Dx and Dy are Integer, Px(i) = 100 with Dx(i) = -7 gives exactly 93. Among the per-shot
''' arrays, only Dr keeps fractions.
''' </summary>
Dim ch_Jiki1_1_Shot1_1_Dx(ch_Jiki1_1_Shot1_1_MAX) As Integer
Dim ch_Jiki1_1_Shot1_1_Dy(ch_Jiki1_1_Shot1_1_MAX) As Integer
''' <summary>
''' A loop over these slots should run For i = 0 To ch_Jiki1_1_Shot1_1_MAX. The bound is inclusive,
''' so a loop to MAX - 1 skips the last slot and a loop to MAX + 1 throws IndexOutOfRangeException.
''' </summary>
Dim ch_Jiki1_1_Shot1_1_Active(ch_Jiki1_1_Shot1_1_MAX) As Integer
Dim ch_Jiki1_1_Shot1_1_Stf(ch_Jiki1_1_Shot1_1_MAX) As Integer
''' <summary>
''' VB bounds are inclusive, so each of these arrays holds 57 × 350 × 8 = 159,600 Integers, 638,400
''' bytes. The six together take about 3.8 MB, all allocated when the form is built.
''' </summary>
Dim ch_Jiki1_1_Stb1_1_Shot1_1_Px(ch_Teki1_1_MAX, ch_Jiki1_1_Shot1_1_MAX, ch_Jiki1_1_Stb1_1_Shot1_1_MAX) As Integer
''' <summary>
''' Every Stb array is indexed in the same order: ch_Teki1_1 slot, then shot slot, then entry,
''' matching Px above. .NET stores a rectangular array with its last index varying fastest, so for a
''' fixed first and second index, the entries of the third dimension sit next to each other in
''' memory.
''' </summary>
Dim ch_Jiki1_1_Stb1_1_Shot1_1_Py(ch_Teki1_1_MAX, ch_Jiki1_1_Shot1_1_MAX, ch_Jiki1_1_Stb1_1_Shot1_1_MAX) As Integer
Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dx(ch_Teki1_1_MAX, ch_Jiki1_1_Shot1_1_MAX, ch_Jiki1_1_Stb1_1_Shot1_1_MAX) As Integer
Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dy(ch_Teki1_1_MAX, ch_Jiki1_1_Shot1_1_MAX, ch_Jiki1_1_Stb1_1_Shot1_1_MAX) As Integer
''' <summary>
''' Clearing these arrays later means looping over all three indexes for the cells involved.
''' Array.Clear(arr, 0, arr.Length) resets every one of an array's 159,600 cells at once, not just
''' one shot's entries.
''' </summary>
Dim ch_Jiki1_1_Stb1_1_Shot1_1_Active(ch_Teki1_1_MAX, ch_Jiki1_1_Shot1_1_MAX, ch_Jiki1_1_Stb1_1_Shot1_1_MAX) As Integer
Dim ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(ch_Teki1_1_MAX, ch_Jiki1_1_Shot1_1_MAX, ch_Jiki1_1_Stb1_1_Shot1_1_MAX) As Integer
''' <summary>
''' The bounds here run in the reverse order of the Stb arrays above: shot index first, then the 0
''' to 56 range. That gives 350 × 57 = 19,950 entries.
''' </summary>
Dim ch_Jiki1_1_Shot1_1_Stb(ch_Jiki1_1_Shot1_1_MAX, ch_Teki1_1_MAX) As Integer
''' <summary>
''' Unlike its neighbours, this is a single Integer, not an array. If code uses it as an index into
''' the shot arrays, it must stay between 0 and ch_Jiki1_1_Shot1_1_MAX inclusive, or the next access
''' throws IndexOutOfRangeException.
''' </summary>
Dim ch_Jiki1_1_Shot1_1_No As Integer = 0
Dim ch_Jiki1_1_Shot1_1_Ant(ch_Jiki1_1_Shot1_1_MAX) As Integer
''' <summary>
''' Drt is Integer while Dr, declared after the note below, is Double. A value moved from Dr into
''' Drt therefore loses its fraction under the Integer conversion's round-half-to-even rule, so 1.5
''' becomes 2 and 0.5 becomes 0.
''' </summary>
Dim ch_Jiki1_1_Shot1_1_Drt(ch_Jiki1_1_Shot1_1_MAX) As Integer
''' <summary>
''' This is a Double, unlike the Integer Drt beside it, so it keeps fractional values.
''' </summary>
Dim ch_Jiki1_1_Shot1_1_Dr(ch_Jiki1_1_Shot1_1_MAX) As Double

''' <summary>
''' The bound 3 gives four slots, indices 0 to 3, shared by every ch_Jiki1_1_Op1_1 array.
''' </summary>
Dim ch_Jiki1_1_Op1_1_Px(ch_Jiki1_1_Op1_1_MAX) As Integer
''' <summary>
''' Entry i is spread across all the Op1_1 arrays here, from Px and Py through Active, all under the
''' same index. Code that adds, removes or copies an entry has to touch every one of them at that
''' index, or the arrays fall out of step.
''' </summary>
Dim ch_Jiki1_1_Op1_1_Py(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_Dx(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_Dy(ch_Jiki1_1_Op1_1_MAX) As Integer
''' <summary>
''' Sx1_1 and Sx1_2, then Sy1_1 and Sy1_2, come as two numbered values per axis. The BkfCt and
''' BkfCnt arrays after them repeat the same _1 and _2 numbering.
''' </summary>
Dim ch_Jiki1_1_Op1_1_Sx1_1(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_Sx1_2(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_Sy1_1(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_Sy1_2(ch_Jiki1_1_Op1_1_MAX) As Integer
''' <summary>
''' BkfCt1_1 with BkfCnt1_1 is one pair and BkfCt1_2 with BkfCnt1_2 another. BonBon with BonBon_Cnt,
''' and BonBon2 with BonBon2_Cnt, follow the same pattern of a value beside its _Cnt companion.
''' </summary>
Dim ch_Jiki1_1_Op1_1_BkfCt1_1(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_BkfCnt1_1(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_BkfCt1_2(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_BkfCnt1_2(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_BonBon(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_BonBon_Cnt(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_BonBon2(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_BonBon2_Cnt(ch_Jiki1_1_Op1_1_MAX) As Integer
''' <summary>
''' Acnt with Acn and Bmnt with Bmn are further pairs of this kind. All of them are Integer and
''' start at 0 for each entry.
''' </summary>
Dim ch_Jiki1_1_Op1_1_Acnt(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_Acn(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_Bmnt(ch_Jiki1_1_Op1_1_MAX) As Integer
Dim ch_Jiki1_1_Op1_1_Bmn(ch_Jiki1_1_Op1_1_MAX) As Integer
''' <summary>
''' Drt here is Integer, and so is the Dr declared after the note below. The two can therefore be
''' assigned to each other with no rounding, unlike the Integer and Double pair in the shot arrays.
''' </summary>
Dim ch_Jiki1_1_Op1_1_Drt(ch_Jiki1_1_Op1_1_MAX) As Integer
''' <summary>
''' This is declared Integer, unlike the Double dr arrays for shots and explosions, so any value
''' stored here is a whole number.
''' </summary>
Dim ch_Jiki1_1_Op1_1_Dr(ch_Jiki1_1_Op1_1_MAX) As Integer
''' <summary>
''' With the small bound noted above, an index below 0 or past that bound throws
''' IndexOutOfRangeException on any Op1_1 array.
''' </summary>
Dim ch_Jiki1_1_Op1_1_Active(ch_Jiki1_1_Op1_1_MAX) As Integer

''' <summary>
''' The bound 128 gives 129 slots, indices 0 to 128, in each of these parallel arrays.
''' </summary>
Dim ch_Jiki1_1_Bakuhatuen1_1_0_x(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
''' <summary>
''' Entry i of this group pairs x and y with dx and dy under one index. All four are Integer, so
''' x(i) + dx(i) gives a whole-number result.
''' </summary>
Dim ch_Jiki1_1_Bakuhatuen1_1_0_y(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
Dim ch_Jiki1_1_Bakuhatuen1_1_0_dx(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
Dim ch_Jiki1_1_Bakuhatuen1_1_0_dy(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
''' <summary>
''' dr is the only Double in this group. If fractional steps must add up, the arithmetic has to stay
''' in dr, because storing into drt or another Integer here rounds each time. For example, adding
''' 0.4 three times gives 1.2 in a Double but 0 if each step is first rounded into an Integer.
''' </summary>
Dim ch_Jiki1_1_Bakuhatuen1_1_0_dr(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Double
Dim ch_Jiki1_1_Bakuhatuen1_1_0_drt(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
Dim ch_Jiki1_1_Bakuhatuen1_1_0_acnt(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon_cnt(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer
''' <summary>
''' Each entry of this group costs nine Integers and one Double, 44 bytes, so its 129 entries take
''' 5,676 bytes in all.
''' </summary>
Dim ch_Jiki1_1_Bakuhatuen1_1_0_active(ch_Jiki1_1_Bakuhatuen1_1_0_MAX) As Integer

''' <summary>
''' These hold 57 enemy slots, indices 0 to 56. The same first bound 56 recurs in every ch_Teki1_1
''' array, in the ch_Item1_1 arrays and in the Stb shot arrays. Changing the slot count therefore
''' means checking every array bounded by 56.
''' </summary>
Dim ch_Teki1_1_Px(ch_Teki1_1_MAX) As Integer
''' <summary>
''' Slot t is one index shared by every ch_Teki1_1 array: the one-dimensional ones here and the
''' first index of the two-dimensional groups below. All of their elements start at 0.
''' </summary>
Dim ch_Teki1_1_Py(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Dx(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Dy(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_BonBon(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_BonBon_Cnt(ch_Teki1_1_MAX) As Integer
''' <summary>
''' Code that clears or reuses slot t has to reset that slot's row in each two-dimensional group
''' below as well. Nothing links those rows to the one-dimensional arrays here.
''' </summary>
Dim ch_Teki1_1_Active(ch_Teki1_1_MAX) As Integer

''' <summary>
''' Mrt1_1 and Mr1_1 are both Integer, as are Drt1_1 and Dr1_1 below. Unlike the Double dr arrays of
''' the Bakuhatuen and Val groups, neither pair keeps fractions.
''' </summary>
Dim ch_Teki1_1_Mrt1_1(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Mr1_1(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_Drt1_1(ch_Teki1_1_MAX) As Integer
''' <summary>
''' Dr1_1 is Integer, so unlike the shot Dr array it can be compared with Drt1_1 or copied into it
''' without rounding.
''' </summary>
Dim ch_Teki1_1_Dr1_1(ch_Teki1_1_MAX) As Integer

''' <summary>
''' Rt1_1 to Rt1_4 each have a Rot partner with the same number, while Rt1_5 through Rt1_18 have
''' none. The Rtk1_1 to Rtk1_8 arrays that follow form a separate numbered set. That makes 18 Rt, 4
''' Rot and 8 Rtk arrays, 30 in all, each with one entry per slot.
''' </summary>
Dim ch_Teki1_1_Rt1_1(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rot1_1(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_2(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rot1_2(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_3(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rot1_3(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_4(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rot1_4(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_5(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_6(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_7(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_8(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_9(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_10(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_11(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_12(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_13(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_14(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_15(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_16(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_17(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rt1_18(ch_Teki1_1_MAX) As Integer
''' <summary>
''' The Rtk set runs only from 1 to 8, so Rtk numbers do not line up with the Rt numbers beyond 8,
''' and nothing pairs a given Rtk with an Rt of the same number.
''' </summary>
Dim ch_Teki1_1_Rtk1_1(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rtk1_2(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rtk1_3(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rtk1_4(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rtk1_5(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rtk1_6(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rtk1_7(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Rtk1_8(ch_Teki1_1_MAX) As Integer

''' <summary>
''' Sxyt1_1 holds one value per slot, whereas the Sxyct arrays of the Stb and Bkf groups hold one
''' per entry.
''' </summary>
Dim ch_Teki1_1_Sxyt1_1(ch_Teki1_1_MAX) As Integer

''' <summary>
''' The Sx and Sy pairs, BkfCt1_1 with BkfCnt1_1, and Acnt1_1 with Acn1_1 repeat per slot the layout
''' used for the Op1_1 entries. They lack the BkfCt1_2 and BkfCnt1_2 pair and the Bmnt and Bmn
''' arrays that those entries have.
''' </summary>
Dim ch_Teki1_1_Sx1_1(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Sx1_2(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Sy1_1(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Sy1_2(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_BkfCt1_1(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_BkfCnt1_1(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Acnt1_1(ch_Teki1_1_MAX) As Integer
Dim ch_Teki1_1_Acn1_1(ch_Teki1_1_MAX) As Integer

''' <summary>
''' There are 24 entries per enemy slot, 57 × 24 = 1,368 in all, shared across these parallel
''' arrays.
''' </summary>
Dim ch_Teki1_1_Bkf1_1_Hn1_1_Px(ch_Teki1_1_MAX, ch_Teki1_1_Bkf1_1_Hn1_1_MAX) As Integer
''' <summary>
''' Bkf entries are addressed as slot, then entry, the order used by every two-dimensional array
''' here, so all of one slot's entries lie together in memory. Each entry has seven Integers across
''' these arrays, 28 bytes, which for 1,368 entries comes to 38,304 bytes.
''' </summary>
Dim ch_Teki1_1_Bkf1_1_Hn1_1_Py(ch_Teki1_1_MAX, ch_Teki1_1_Bkf1_1_Hn1_1_MAX) As Integer
Dim ch_Teki1_1_Bkf1_1_Hn1_1_Dx(ch_Teki1_1_MAX, ch_Teki1_1_Bkf1_1_Hn1_1_MAX) As Integer
Dim ch_Teki1_1_Bkf1_1_Hn1_1_Dy(ch_Teki1_1_MAX, ch_Teki1_1_Bkf1_1_Hn1_1_MAX) As Integer
Dim ch_Teki1_1_Bkf1_1_Hn1_1_Mr1_1(ch_Teki1_1_MAX, ch_Teki1_1_Bkf1_1_Hn1_1_MAX) As Integer
''' <summary>
''' Each entry's Active value here is separate from the slot's own ch_Teki1_1_Active value. Setting
''' one does not change the other.
''' </summary>
Dim ch_Teki1_1_Bkf1_1_Hn1_1_Active(ch_Teki1_1_MAX, ch_Teki1_1_Bkf1_1_Hn1_1_MAX) As Integer
Dim ch_Teki1_1_Bkf1_1_Hn1_1_Sxyct(ch_Teki1_1_MAX, ch_Teki1_1_Bkf1_1_Hn1_1_MAX) As Integer

''' <summary>
''' There are 65 entries per enemy slot, 57 × 65 = 3,705 in all. The _cnt array at the end has one
''' entry per enemy slot, not per entry.
''' </summary>
Dim ch_Teki1_1_Bakuhatuen1_1_0_x(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
''' <summary>
''' Unlike the Val groups below, x and y here are Integer and this group has no stf array. That
''' gives nine Integers and one Double, 44 bytes per entry, or 163,020 bytes for 3,705 entries.
''' </summary>
Dim ch_Teki1_1_Bakuhatuen1_1_0_y(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
Dim ch_Teki1_1_Bakuhatuen1_1_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
Dim ch_Teki1_1_Bakuhatuen1_1_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
Dim ch_Teki1_1_Bakuhatuen1_1_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Double
Dim ch_Teki1_1_Bakuhatuen1_1_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
Dim ch_Teki1_1_Bakuhatuen1_1_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
Dim ch_Teki1_1_Bakuhatuen1_1_0_active(ch_Teki1_1_MAX, ch_Teki1_1_Bakuhatuen1_1_0_MAX) As Integer
''' <summary>
''' This _cnt array has one dimension, so it is indexed by the slot alone. Writing it with two
''' indexes, such as (t, k), does not compile.
''' </summary>
Dim ch_Teki1_1_Bakuhatuen1_1_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' Here x, y and dr are Double while dx and dy are Integer. Positions can carry fractions, but the
''' steps stored are whole numbers. A group of this shape holds 20 entries per enemy slot, 57 × 20 =
''' 1,140 per array. Each group ends with a _cnt array that holds one value per enemy slot rather
''' than per entry.
''' </summary>
Dim ch_Teki1_1_C_V1_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_C_V1_Val0_0_0_MAX) As Double
''' <summary>
''' Each Val group has the same eleven per-entry arrays, x through active, plus one _cnt per slot,
''' and the groups differ only in their second bound. Each entry takes three Doubles and eight
''' Integers, 56 bytes. A 20-entry group therefore takes 1,140 × 56 = 63,840 bytes, plus 57 × 4 =
''' 228 bytes for _cnt.
''' </summary>
Dim ch_Teki1_1_C_V1_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_C_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_C_V1_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_C_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_C_V1_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_C_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_C_V1_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_C_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_C_V1_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_C_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_C_V1_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_C_V1_Val0_0_0_MAX) As Integer
''' <summary>
''' stf appears in the Val groups but not in the Bakuhatuen groups. Together with x and y being
''' Double, it explains the 12-byte difference per entry, 56 against 44: stf adds 4 bytes and the
''' two Doubles add 8.
''' </summary>
Dim ch_Teki1_1_C_V1_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_C_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_C_V1_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_C_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_C_V1_Val0_0_0_MAX) As Integer
''' <summary>
''' active shares the slot and entry index with bonbon, bonbon_cnt and the rest of the group.
''' Resetting an entry means writing every array of the group at that index, not just this one.
''' </summary>
Dim ch_Teki1_1_C_V1_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_C_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_C_V1_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' The U_V1 groups Val0 to Val3 each have their own MAX constant, so their second bounds can differ
''' even though the groups are declared alike. A loop over one group has to use that group's MAX,
''' not another group's.
''' </summary>
Dim ch_Teki1_1_U_V1_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_U_V1_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_U_V1_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_U_V1_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_U_V1_Val1_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_U_V1_Val1_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_U_V1_Val1_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val1_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val1_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_U_V1_Val1_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val1_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val1_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val1_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val1_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val1_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val1_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_U_V1_Val2_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_U_V1_Val2_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_U_V1_Val2_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val2_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val2_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_U_V1_Val2_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val2_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val2_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val2_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val2_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val2_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val2_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_U_V1_Val3_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val3_0_0_MAX) As Double
Dim ch_Teki1_1_U_V1_Val3_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val3_0_0_MAX) As Double
Dim ch_Teki1_1_U_V1_Val3_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val3_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val3_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val3_0_0_MAX) As Double
Dim ch_Teki1_1_U_V1_Val3_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val3_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val3_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val3_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val3_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val3_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_U_V1_Val3_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' The D_V1 groups mirror the U_V1 groups name for name, Val0 to Val3, and each again has its own
''' bound constant.
''' </summary>
Dim ch_Teki1_1_D_V1_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_D_V1_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_D_V1_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_D_V1_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_D_V1_Val1_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_D_V1_Val1_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_D_V1_Val1_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val1_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val1_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_D_V1_Val1_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val1_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val1_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val1_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val1_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val1_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val1_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_D_V1_Val2_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_D_V1_Val2_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_D_V1_Val2_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val2_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val2_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_D_V1_Val2_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val2_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val2_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val2_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val2_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val2_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val2_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_D_V1_Val3_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val3_0_0_MAX) As Double
Dim ch_Teki1_1_D_V1_Val3_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val3_0_0_MAX) As Double
Dim ch_Teki1_1_D_V1_Val3_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val3_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val3_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val3_0_0_MAX) As Double
Dim ch_Teki1_1_D_V1_Val3_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val3_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val3_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val3_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val3_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val3_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_D_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_D_V1_Val3_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' A second bound of 59 gives 60 entries per enemy slot, 3,420 per array.
''' </summary>
Dim ch_Teki1_1_MJ_V3_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V3_Val0_0_0_MAX) As Double
''' <summary>
''' At 60 entries per slot, this group's eleven per-entry arrays take 3,420 × 56 = 191,520 bytes,
''' three times a 20-entry group.
''' </summary>
Dim ch_Teki1_1_MJ_V3_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V3_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_MJ_V3_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V3_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V3_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V3_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_MJ_V3_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V3_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V3_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V3_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V3_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V3_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V3_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' V3_Val0 and V3_Val1 use bound constants separate from the MJ_V3 one above, so these groups need
''' not share its entry count.
''' </summary>
Dim ch_Teki1_1_V3_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V3_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V3_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V3_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_V3_Val1_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_V3_Val1_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_V3_Val1_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val1_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val1_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_V3_Val1_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val1_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val1_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val1_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val1_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val1_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V3_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V3_Val1_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' A second bound of 99 gives 100 entries per enemy slot, 5,700 per array.
''' </summary>
Dim ch_Teki1_1_MJ_V5_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V5_Val0_0_0_MAX) As Double
''' <summary>
''' At 100 entries per slot, this group takes 5,700 × 56 = 319,200 bytes across its eleven per-entry
''' arrays.
''' </summary>
Dim ch_Teki1_1_MJ_V5_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V5_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_MJ_V5_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V5_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V5_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V5_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_MJ_V5_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V5_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V5_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V5_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V5_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V5_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_MJ_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_MJ_V5_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_V5_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V5_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V5_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V5_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' V5_Val1 is bounded by its own constant, like V3_Val1, so its size follows that constant rather
''' than the MJ_V5 one.
''' </summary>
Dim ch_Teki1_1_V5_Val1_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_V5_Val1_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_V5_Val1_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val1_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val1_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_V5_Val1_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val1_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val1_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val1_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val1_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val1_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V5_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V5_Val1_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' A second bound of 139 gives 140 entries per enemy slot, 7,980 per array.
''' </summary>
Dim ch_Teki1_1_V7_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V7_Val0_0_0_MAX) As Double
''' <summary>
''' At 140 entries per slot, this group takes 7,980 × 56 = 446,880 bytes.
''' </summary>
Dim ch_Teki1_1_V7_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V7_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V7_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V7_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V7_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V7_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V7_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V7_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V7_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V7_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V7_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V7_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V7_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V7_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V7_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V7_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V7_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V7_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V7_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V7_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V7_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' A second bound of 179 gives 180 entries per enemy slot, 10,260 per array. Each entry costs three
''' Doubles and eight Integers, so the whole group takes 10,260 × 56 = 574,560 bytes, plus the _cnt
''' array.
''' </summary>
Dim ch_Teki1_1_V9_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V9_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V9_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V9_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' V9_Val1 has its own bound constant. If it matches V9_Val0's, the two V9 groups together take
''' 1,149,120 bytes, about 1.15 MB.
''' </summary>
Dim ch_Teki1_1_V9_Val1_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_V9_Val1_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_V9_Val1_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val1_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val1_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_V9_Val1_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val1_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val1_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val1_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val1_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val1_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V9_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V9_Val1_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' A second bound of 107 gives 108 entries per enemy slot, 6,156 per array. The four groups named
''' V18_108 all share this shape.
''' </summary>
Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX) As Double
''' <summary>
''' At 108 entries per slot, each V18_108 group takes 6,156 × 56 = 344,736 bytes, so the four
''' together come to 1,378,944 bytes plus their _cnt arrays.
''' </summary>
Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' En_C is a single group, while En_T runs from Val0 to Val3. Code that handles the En_T groups
''' together has to name each of the four, because they are separate arrays rather than one array
''' with an extra dimension.
''' </summary>
Dim ch_Teki1_1_V18_108_En_T_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_T_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_T_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_T_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_V18_108_En_T_Val1_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_T_Val1_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_T_Val1_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val1_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val1_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_T_Val1_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val1_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val1_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val1_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val1_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val1_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val1_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_V18_108_En_T_Val2_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_T_Val2_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_T_Val2_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val2_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val2_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_T_Val2_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val2_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val2_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val2_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val2_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val2_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val2_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_V18_108_En_T_Val3_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_T_Val3_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_T_Val3_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val3_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val3_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX) As Double
Dim ch_Teki1_1_V18_108_En_T_Val3_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val3_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val3_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val3_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val3_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val3_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_V18_108_En_T_Val3_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' These Bw groups keep the 20-per-slot shape, so each array holds 1,140 entries.
''' </summary>
Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX) As Double
''' <summary>
''' At 1,140 entries per array, one Bw group takes 63,840 bytes plus 228 for its _cnt. The Bw_U
''' groups run Val0 to Val3, the Bw_D groups Val0 to Val2, and Bw_H_A_D and Bw_M_A_D add one group
''' each, nine groups in all. If all nine share this shape, they take 574,560 bytes together.
''' </summary>
Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_Bw_U_V1_Val3_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val3_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_U_V1_Val3_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val3_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_U_V1_Val3_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val3_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val3_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val3_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_U_V1_Val3_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val3_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val3_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val3_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val3_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val3_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_Bw_U_V1_Val3_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_U_V1_Val3_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' The Bw_D set stops at Val2, one group fewer than the Bw_U set. A loop that handles the U and D
''' sets in step must not expect a Val3 on the D side.
''' </summary>
Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' Bw_H_A_D and Bw_M_A_D are single groups, each sized by its own bound constant.
''' </summary>
Dim ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

Dim ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(ch_Teki1_1_MAX, ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(ch_Teki1_1_MAX, ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dx(ch_Teki1_1_MAX, ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dy(ch_Teki1_1_MAX, ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(ch_Teki1_1_MAX, ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_MAX) As Double
Dim ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_acnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_stf(ch_Teki1_1_MAX, ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_bonbon(ch_Teki1_1_MAX, ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_bonbon_cnt(ch_Teki1_1_MAX, ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(ch_Teki1_1_MAX, ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_MAX) As Integer
Dim ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_cnt(ch_Teki1_1_MAX) As Integer

''' <summary>
''' ch_Item1_1_Jiki1_1_Speed is a single Integer that starts at 0. It is declared with an
''' initializer like the scalars at the top of the class.
''' </summary>
Dim ch_Item1_1_Jiki1_1_Speed As Integer = 0
''' <summary>
''' There are nine entries per first index, 0 to 8, so each array holds 57 × 9 = 513.
''' ch_Item1_1_Jiki1_1_Speed above is a single value, not a per-item one.
''' </summary>
Dim ch_Item1_1_x(56, 8) As Integer
''' <summary>
''' These bounds are the literals 56 and 8, not named constants, so changing ch_Teki1_1_MAX does not
''' resize them. If the first index has to follow the ch_Teki1_1 slots, a change to that constant
''' must be copied here by hand, or a slot index above 56 throws IndexOutOfRangeException.
''' </summary>
Dim ch_Item1_1_y(56, 8) As Integer
Dim ch_Item1_1_dx(56, 8) As Integer
Dim ch_Item1_1_dy(56, 8) As Integer
''' <summary>
''' cnt1_1 with cn1_1 and acnt with acn are value and companion pairs. They mirror the Acnt1_1 and
''' Acn1_1 arrays of the ch_Teki1_1 slots, but with a second index for each item.
''' </summary>
Dim ch_Item1_1_cnt1_1(56, 8) As Integer
Dim ch_Item1_1_cn1_1(56, 8) As Integer
Dim ch_Item1_1_drt1_1(56, 8) As Integer
''' <summary>
''' dr1_1 is the only Double among the item arrays. Each item entry thus carries eleven Integers and
''' one Double, 52 bytes, or 26,676 bytes across the 513 entries.
''' </summary>
Dim ch_Item1_1_dr1_1(56, 8) As Double
Dim ch_Item1_1_acnt(56, 8) As Integer
Dim ch_Item1_1_acn(56, 8) As Integer
Dim ch_Item1_1_Active(56, 8) As Integer
''' <summary>
''' Active2 is a second array of the same shape as Active and independent of it. An item entry can
''' hold any combination of the two values, because nothing here ties them together.
''' </summary>
Dim ch_Item1_1_Active2(56, 8) As Integer

''' <summary>
''' ch_GameOver_Scnt and ch_GameOver_Scn are the last scalars, both starting at 0. Like the other
''' counters here, they are checked Integers, so incrementing past 2,147,483,647 throws instead of
''' wrapping.
''' </summary>
Dim ch_GameOver_Scnt As Integer = 0
Dim ch_GameOver_Scn As Integer = 0

''' <summary>
''' One instance serves the whole form. New Random seeds from the system clock, so separate
''' instances created in quick succession can yield the same sequence. Inside this class an
''' unqualified Rnd names this field, which hides the Visual Basic Rnd function.
''' </summary>
Dim Rnd As New Random

    ''' <summary>
    ''' Every field initializer in this class runs before this body, right after the implicit base
    ''' constructor call. That includes the arrays, CanvasWork and Rnd. So they all exist by the
    ''' time InitializeComponent runs, and an exception in any initializer, such as the Bitmap,
    ''' stops construction before the controls are built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

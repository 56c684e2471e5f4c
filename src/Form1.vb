' Holds the state that this part of the Form1 partial class contributes: groups of Integer fields,
' Integer constants that set upper bounds, and the designer's component container along with its
' menu and picture controls. Most field groups share the suffixes Px, Py, Dx and Dy, so each
' prefix carries one Px/Py pair and one Dx/Dy pair of values. Every Integer field starts at 0 when
' the form is constructed and keeps its value for the form's lifetime, so any code in the class
' that reads a group before setting it sees zeros. Importing System.Math lets the class call Math
' members without the Math qualifier.
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form










    ''' <summary>
    ''' The JS_Back0 group and the Back0 group further down use the same suffixes but are separate
    ''' fields, so setting one never changes the other.
    ''' </summary>
    Private ch_JS_Back0_0_0_Px As Integer
    Private ch_JS_Back0_0_0_Py As Integer
    Private ch_JS_Back0_0_0_Dx As Integer
    Private ch_JS_Back0_0_0_Dy As Integer

    ''' <summary>
    ''' Back3 under the JS prefix has two sub-groups, Wdu00 and Bou00, each with its own four
    ''' values; changing Wdu00 leaves Bou00 untouched.
    ''' </summary>
    Private ch_JS_Back3_0_0_Wdu00_Px As Integer
    Private ch_JS_Back3_0_0_Wdu00_Py As Integer
    Private ch_JS_Back3_0_0_Wdu00_Dx As Integer
    Private ch_JS_Back3_0_0_Wdu00_Dy As Integer
    Private ch_JS_Back3_0_0_Bou00_Px As Integer
    Private ch_JS_Back3_0_0_Bou00_Py As Integer
    Private ch_JS_Back3_0_0_Bou00_Dx As Integer
    Private ch_JS_Back3_0_0_Bou00_Dy As Integer

    Private ch_Back0_0_0_Px As Integer
    Private ch_Back0_0_0_Py As Integer
    Private ch_Back0_0_0_Dx As Integer
    Private ch_Back0_0_0_Dy As Integer

    Private ch_Back2_0_0_Bou00_Px As Integer
    Private ch_Back2_0_0_Bou00_Py As Integer
    Private ch_Back2_0_0_Bou00_Dx As Integer
    Private ch_Back2_0_0_Bou00_Dy As Integer

    Private ch_Back3_0_0_Wdu00_Px As Integer
    Private ch_Back3_0_0_Wdu00_Py As Integer
    Private ch_Back3_0_0_Wdu00_Dx As Integer
    Private ch_Back3_0_0_Wdu00_Dy As Integer

    Private ch_Back4_0_0_Bou00_Px As Integer
    Private ch_Back4_0_0_Bou00_Py As Integer
    Private ch_Back4_0_0_Bou00_Dx As Integer
    Private ch_Back4_0_0_Bou00_Dy As Integer
    'BOX構造体
    Private Const ch_Back4_0_0_O_B00_MAX As Integer = 12


    Private ch_Back6_0_0_Bou00_Px As Integer
    Private ch_Back6_0_0_Bou00_Py As Integer
    Private ch_Back6_0_0_Bou00_Dx As Integer
    Private ch_Back6_0_0_Bou00_Dy As Integer
    ''' <summary>
    ''' Mct and Mc appear only in the Back6 group; no other Bou00 group declares them.
    ''' </summary>
    Private ch_Back6_0_0_Bou00_Mct As Integer
    Private ch_Back6_0_0_Bou00_Mc As Integer

    Private ch_Back7_0_0_Bou00_Px As Integer
    Private ch_Back7_0_0_Bou00_Py As Integer
    Private ch_Back7_0_0_Bou00_Dx As Integer
    Private ch_Back7_0_0_Bou00_Dy As Integer


    ''' <summary>
    ''' The Jiki1_1 fields are instance fields rather than locals, so a single set of Px, Py, Dx and
    ''' Dy values is shared by every method of the form that reads them.
    ''' </summary>
    Private ch_Jiki1_1_Px As Integer
    Private ch_Jiki1_1_Py As Integer
    Private ch_Jiki1_1_Dx As Integer
    Private ch_Jiki1_1_Dy As Integer

    ''' <summary>
    ''' Two x values and two y values are kept side by side here, told apart only by their 1_1 and
    ''' 1_2 suffixes.
    ''' </summary>
    Private ch_Jiki1_1_Sx1_1 As Integer
    Private ch_Jiki1_1_Sx1_2 As Integer
    Private ch_Jiki1_1_Sy1_1 As Integer
    Private ch_Jiki1_1_Sy1_2 As Integer

    ''' <summary>
    ''' Each Ct field is paired with a Cnt field, and each BonBon field with its own _Cnt field,
    ''' giving two independent value-and-count pairs of each kind.
    ''' </summary>
    Private ch_Jiki1_1_BkfCt1_1 As Integer
    Private ch_Jiki1_1_BkfCnt1_1 As Integer
    Private ch_Jiki1_1_BkfCt1_2 As Integer
    Private ch_Jiki1_1_BkfCnt1_2 As Integer
    Private ch_Jiki1_1_BonBon As Integer
    Private ch_Jiki1_1_BonBon_Cnt As Integer
    Private ch_Jiki1_1_BonBon2 As Integer
    Private ch_Jiki1_1_BonBon2_Cnt As Integer

    Private ch_Jiki1_1_Acnt As Integer
    Private ch_Jiki1_1_Acn As Integer

    Private ch_Jiki1_1_Bmnt As Integer
    Private ch_Jiki1_1_Bmn As Integer
    ''' <summary>
    ''' Active is declared as an Integer rather than a Boolean, so it can hold more than two states.
    ''' </summary>
    Private ch_Jiki1_1_Active As Integer
    'ショット構造体
    Private ch_Jiki1_1_Shot1_1_Py_Ft As Integer
    Private ch_Jiki1_1_Shot1_1_Py_St As Integer

    ''' <summary>
    ''' Constants are resolved at compile time, so a change to any MAX value here takes effect only
    ''' after a rebuild and can never be altered while the program runs.
    ''' </summary>
    Private Const ch_Jiki1_1_Shot1_1_MAX As Integer = 349


    Private Const ch_Jiki1_1_Stb1_1_Shot1_1_MAX As Integer = 7


    Private Const ch_Jiki1_1_Op1_1_MAX As Integer = 3 'Op1_1サポート数

    '自機1_1爆発  （RGB）

    Private Const ch_Jiki1_1_Bakuhatuen1_1_0_MAX As Integer = 128 '爆発数 maxショット数　258より小さく設定する
    ''' <summary>
    ''' This count is mutable and starts at 0, and nothing in its declaration ties it to the
    ''' constant above, so any limit on it has to be enforced wherever it is changed.
    ''' </summary>
    Private ch_Jiki1_1_Bakuhatuen1_1_0_cnt As Integer '爆発数

    '敵配列
    Private Const ch_Teki1_1_MAX As Integer = 56 'maxショット数

    '敵　移動方法
    '敵　移動方向の種類
    '敵　回転角度の種類

    '角度移動値


    'スプライト位置移動幅数

    '敵　爆発
    '爆発 配列数
    Private Const ch_Teki1_1_Bkf1_1_Hn1_1_MAX As Integer = 23          '爆発数 maxショット数　258より小さく設定する

    '敵1_1爆発  （RGB）

    Private Const ch_Teki1_1_Bakuhatuen1_1_0_MAX As Integer = 64 '爆発数 maxショット数　258より小さく設定する

    ''' <summary>
    ''' Every V1 constant, upper, lower and the C variant alike, is 19, but each is a separate name,
    ''' so they stay equal only if they are edited together.
    ''' </summary>
    Private Const ch_Teki1_1_C_V1_Val0_0_0_MAX As Integer = 19  ' 'z 縮小砲弾

    Private Const ch_Teki1_1_U_V1_Val0_0_0_MAX As Integer = 19    ' V1上値

    Private Const ch_Teki1_1_U_V1_Val1_0_0_MAX As Integer = 19  ' 'v1上値

    Private Const ch_Teki1_1_U_V1_Val2_0_0_MAX As Integer = 19    ' V1上値

    Private Const ch_Teki1_1_U_V1_Val3_0_0_MAX As Integer = 19    ' V1上値

    Private Const ch_Teki1_1_D_V1_Val0_0_0_MAX As Integer = 19    ' V1下値

    Private Const ch_Teki1_1_D_V1_Val1_0_0_MAX As Integer = 19    ' V1下値

    Private Const ch_Teki1_1_D_V1_Val2_0_0_MAX As Integer = 19    ' V1下値

    Private Const ch_Teki1_1_D_V1_Val3_0_0_MAX As Integer = 19    ' V1下値

    ''' <summary>
    ''' The V-numbered families grow in steps of 40: the V1 values are 19, V3 is 59, V5 is 99, V7 is
    ''' 139 and V9 is 179.
    ''' </summary>
    Private Const ch_Teki1_1_MJ_V3_Val0_0_0_MAX As Integer = 59         ' V3上値 MJ_Val1　元59

    Private Const ch_Teki1_1_V3_Val0_0_0_MAX As Integer = 59         ' V3上値 Val1

    Private Const ch_Teki1_1_V3_Val1_0_0_MAX As Integer = 59          ' V3上値 V2_Val2 ch_Teki1_1_V3_Val1_0_0_MAX

    Private Const ch_Teki1_1_MJ_V5_Val0_0_0_MAX As Integer = 99          ' V5上値

    Private Const ch_Teki1_1_V5_Val0_0_0_MAX As Integer = 99          ' V5上値

    Private Const ch_Teki1_1_V5_Val1_0_0_MAX As Integer = 99          ' V5上値

    Private Const ch_Teki1_1_V7_Val0_0_0_MAX As Integer = 139        ' V7上値

    Private Const ch_Teki1_1_V9_Val0_0_0_MAX As Integer = 179        ' V9上値

    Private Const ch_Teki1_1_V9_Val1_0_0_MAX As Integer = 179          ' V9上値

    '敵　18複数弾
    Private Const ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX As Integer = 107  ' V18_108_En_C上値

    ''' <summary>
    ''' All the V18_108 constants are 107, one less than the 108 in their own names.
    ''' </summary>
    Private Const ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX As Integer = 107    ' V18_108_En_T上値

    Private Const ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX As Integer = 107         ' V18_108_En_T上値

    Private Const ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX As Integer = 107      ' V18_108_En_T上値

    Private Const ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX As Integer = 107       ' V18_108_En_T上値

    Private Const ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX As Integer = 19    ' 'v1上値

    Private Const ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX As Integer = 19     ' 'v1上値 BW_Val1

    Private Const ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX As Integer = 19    ' 'v1上値

    '敵　壁上2
    Private Const ch_Teki1_1_Bw_U_V1_Val3_0_0_MAX As Integer = 19   ' 'v1上値

    Private Const ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX As Integer = 19    ' V1下値

    Private Const ch_Teki1_1_Bw_D_V1_Val1_0_0_MAX As Integer = 19    ' V1下値

    Private Const ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX As Integer = 19     ' V1下値

    Private Const ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_MAX As Integer = 19       ' V1下値

    Private Const ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_MAX As Integer = 19         ' 'v1上値

    'アイテム　アニメーション
    Private Const ch_Item1_1_MAX As Integer = 8             '1より3を増やして下さい。 maxショット数　値が大きいと不安定

    'ゲームオーバー後の処理を行う時間


    Private ch_StaffRoll1_1_Px As Integer
    ''' <summary>
    ''' The StaffRoll1_1 group follows the same Px, Py, Dx, Dy pattern as the background groups.
    ''' </summary>
    Private ch_StaffRoll1_1_Py As Integer
    Private ch_StaffRoll1_1_Dx As Integer
    Private ch_StaffRoll1_1_Dy As Integer

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and
    ''' assigning a new control to one of these fields moves those handlers to the new object;
    ''' Friend access keeps the fields visible only within the assembly.
    ''' </summary>
    Friend WithEvents GageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuuGageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicItem1_1 As System.Windows.Forms.PictureBox
    Friend WithEvents StaffRollKazarigataToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class

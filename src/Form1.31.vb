Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' This is the per-frame firing for Teki1_1 enemies. Each group of loops pairs one bullet
	''' pattern with lists of enemy indices. An enemy fires the pattern when m_GameTime and its Px,
	''' Py lie inside that loop's bounds; then the pattern's Move runs once. The same index appears
	''' in several groups, so one enemy can fire several patterns in the same frame.
	''' </summary>
	Private Sub Put_Teki1_1_Tama_No3()
		
		' When m_Back_No is outside 1 to 7, nothing here runs, including the Move calls. Bullets
		' of these patterns are then neither fired nor moved by this routine.
		If m_Back_No >= 1 And m_Back_No <= 7 Then
			
			Dim i As Integer
			' One counter serves every loop in this routine, and each For sets it again from its
			' own start value. Indices 31 to 33 are left out of this pattern, so enemy 32 fires
			' En_T_Val0 below but never En_C_Val0. The only things checked are the game time and
			' the enemy's position.
			For i = 0 To 30
				
				' Every condition is joined with And, which in VB does not short-circuit. The Px
				' and Py arrays are therefore read for each index even when m_GameTime is outside
				' the window. Both arrays must reach index 45 and index ch_Teki1_1_MAX, or this
				' throws IndexOutOfRangeException. All bounds are inclusive: at m_GameTime 600 or
				' 6400, Px 100 or 1080, or Py 60 or 660 the enemy still fires.
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					' The enemy index is the only argument passed. The pattern routine gets
					' nothing else from this check, so the time and position tests here are the
					' only gate this routine applies.
					Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
				End If
				
			Next 
			
			
			' This block and the one above cover 0 to 30 and 34 to 45 with identical bounds.
			' Moving an index between them changes nothing. Adding 31 to 33 here would make those
			' enemies fire En_C_Val0 as well.
			For i = 34 To 45
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
				End If
				
			Next 
			
			
			' This single-pass loop covers index ch_Teki1_1_MAX only. That enemy has a later time
			' end (9400) and a wider Px range (up to 1480) than the numbered ranges. It keeps
			' firing after those stop at 6400.
			For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				
				' If ch_Teki1_1_MAX equals an index already covered above, that enemy passes two
				' checks in the same frame. Set is then called twice for it. The same holds for
				' every later single-pass block on ch_Teki1_1_MAX.
				If m_GameTime >= 600 And m_GameTime <= 9400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V18_108_En_C_Val0_0_0(i)
				End If
				
			Next 
			
			' This call runs every frame while m_Back_No is 1 to 7, whether or not any Set call
			' above fired. Bullets already out keep moving after the time window closes or the
			' enemy leaves the area. Keep each Move after the Set loops of its own pattern, so
			' that pattern is fired and then moved in that order each frame.
			MoveTeki1_1_V18_108_En_C_Val0_0_0()
			
			
			' This loop runs once, for index 28 only. Widening its bounds adds more enemies to
			' this pattern.
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V18_108_En_T_Val0_0_0(i)
				End If
				
			Next 
			
			
			' Together with index 28 above, En_T_Val0 is fired by 28, 31, 32 and 33 plus
			' ch_Teki1_1_MAX. The indices 31 to 33 skipped by En_C_Val0 are picked up here with
			' the same 600 to 6400 window.
			For i = 31 To 33
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V18_108_En_T_Val0_0_0(i)
				End If
				
			Next 
			
			
			' ch_Teki1_1_MAX uses the same 9400 end and 1480 Px limit here as it does for
			' En_C_Val0. At m_GameTime 7000 this enemy is the only one that still fires En_T_Val0.
			For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				
				If m_GameTime >= 600 And m_GameTime <= 9400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V18_108_En_T_Val0_0_0(i)
				End If
				
			Next 
			
			' This call runs every frame while m_Back_No is 1 to 7, whatever the Set loops above
			' did. Bullets already fired keep moving after the 6400 or 9400 window ends.
			MoveTeki1_1_V18_108_En_T_Val0_0_0()
			
			
			' The En_T patterns numbered Val1 to Val3 are fired only by ch_Teki1_1_MAX. Each one
			' has a single Set block and then its own Move, in the same order.
			For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				
				If m_GameTime >= 600 And m_GameTime <= 9400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V18_108_En_T_Val1_0_0(i)
				End If
				
			Next 
			
			' Each Move comes right after the Set block for its own pattern. A bullet fired this
			' frame is therefore moved once before this routine returns.
			MoveTeki1_1_V18_108_En_T_Val1_0_0()
			
			
			For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				
				If m_GameTime >= 600 And m_GameTime <= 9400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V18_108_En_T_Val2_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_V18_108_En_T_Val2_0_0()
			
			
			For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				
				If m_GameTime >= 600 And m_GameTime <= 9400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V18_108_En_T_Val3_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_V18_108_En_T_Val3_0_0()
			
			
			' C_V1_Val0 lets Px run up to 1180, further than the 1080 used by the V18 patterns.
			' Enemy 5 at Px 1100, Py 300 and m_GameTime 1000 fires C_V1_Val0 but not En_C_Val0.
			For i = 0 To 18
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_C_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 22 To 27
				
				' Unlike the other block of this pattern, the vertical bound here runs from 0 to
				' B720 rather than 60 to 660. Changing B720 changes the firing area for indices 22
				' to 27 only in this block.
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 0 And ch_Teki1_1_Py(i) <= B720) Then
					Call SetTeki1_1_C_V1_Val0_0_0(i)
				End If
				
			Next 
			
			' C_V1_Val0 is fired by indices 0 to 18 and 22 to 27 only. Indices 19 to 21 and 28 and
			' above never fire it.
			MoveTeki1_1_C_V1_Val0_0_0()
			
			
			' U_V1_Val0 is fired by 9 to 21, 28 to 30 and 34 to 45. Indices 0 to 8, 22 to 27 and
			' 31 to 33 never fire it. Each block has its own upper Px limit.
			For i = 9 To 21
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_U_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 28 To 30
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_U_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			' The upper Px limit changes from block to block: 1480 for 34 to 38, 1180 for 39 to 42
			' and 1520 for 43 to 45. At Px 1300, enemy 36 fires U_V1_Val0 and enemy 40 does not.
			For i = 34 To 38
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_U_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 39 To 42
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_U_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 43 To 45
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1520 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_U_V1_Val0_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_U_V1_Val0_0_0()
			
			
			' U_V1_Val1 takes a smaller set of indices: 20, 21, 28, 34 to 38 and 43 to 45. Indices
			' 9 to 19 and 29, 30 and 39 to 42 fire Val0 but not Val1.
			For i = 20 To 21
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_U_V1_Val1_0_0(i)
				End If
				
			Next 
			
			
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_U_V1_Val1_0_0(i)
				End If
				
			Next 
			
			
			For i = 34 To 38
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_U_V1_Val1_0_0(i)
				End If
				
			Next 
			
			
			For i = 43 To 45
				
				' For 43 to 45 the Px limit here is 1480, while their U_V1_Val0 block allows 1520.
				' At Px 1500, enemy 44 fires Val0 but not Val1.
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_U_V1_Val1_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_U_V1_Val1_0_0()
			
			
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_U_V1_Val2_0_0(i)
				End If
				
			Next 
			
			
			' For 34 to 38 the Px limit drops from pattern to pattern: 1480 for Val0 and Val1,
			' 1420 for Val2 and 1380 for Val3 below. Enemy 35 at Px 1400 fires Val0, Val1 and Val2
			' but not Val3.
			For i = 34 To 38
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1420 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_U_V1_Val2_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_U_V1_Val2_0_0()
			
			
			' Index 28 is in every U_V1 pattern, always with the 1180 Px limit and the 6400 end.
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_U_V1_Val3_0_0(i)
				End If
				
			Next 
			
			
			For i = 34 To 38
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1380 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_U_V1_Val3_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_U_V1_Val3_0_0()
			
			
			' D_V1_Val0 uses the same index groups as U_V1_Val0 except 9 to 21, which shrinks to 9
			' to 18. Indices 19 to 21 fire U_V1_Val0 but not this pattern.
			For i = 9 To 18
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_D_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 28 To 30
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_D_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 34 To 38
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_D_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 39 To 42
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_D_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 43 To 45
				
				' Indices 43 to 45 use later and wider limits here: time up to 8400 and Py from
				' -60 to 780. For example, enemy 43 at Px 1500, Py 700 and m_GameTime 8000 fires
				' this pattern. It does not fire D_V1_Val1 below, whose limits are Px up to 1180
				' and Py up to 660.
				If m_GameTime >= 600 And m_GameTime <= 8400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1520 And ch_Teki1_1_Py(i) >= -60 And ch_Teki1_1_Py(i) <= 780) Then
					Call SetTeki1_1_D_V1_Val0_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_D_V1_Val0_0_0()
			
			
			' D_V1_Val1 takes 20, 21, 28 and 43 to 45. For 43 to 45 the time end stays at 8400,
			' but Px and Py shrink back to 1180 and 60 to 660.
			For i = 20 To 21
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_D_V1_Val1_0_0(i)
				End If
				
			Next 
			
			
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_D_V1_Val1_0_0(i)
				End If
				
			Next 
			
			
			For i = 43 To 45
				
				If m_GameTime >= 600 And m_GameTime <= 8400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_D_V1_Val1_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_D_V1_Val1_0_0()
			
			
			' D_V1_Val2 drops 20 and 21, and D_V1_Val3 below keeps only 43 to 45. From Val0 to
			' Val3 the set of enemies firing gets smaller at each step.
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_D_V1_Val2_0_0(i)
				End If
				
			Next 
			
			
			For i = 43 To 45
				
				If m_GameTime >= 600 And m_GameTime <= 8400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_D_V1_Val2_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_D_V1_Val2_0_0()
			
			
			For i = 43 To 45
				
				If m_GameTime >= 600 And m_GameTime <= 8400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1180 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_D_V1_Val3_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_D_V1_Val3_0_0()
			
			
			For i = 9 To 18
				
				' The V3 and V5 blocks accept Py from -160 to 880, a much wider band than the 60
				' to 660 used by most other patterns. An enemy can still fire these after it has
				' left the band for the other patterns.
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V3_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 19 To 19
				
				' Index 19, and 20 to 21 below, fire V3 only while Px is 300 to 880. Indices 9 to
				' 18 use 100 to 1210.
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 300 And ch_Teki1_1_Px(i) <= 880 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V3_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 20 To 21
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 300 And ch_Teki1_1_Px(i) <= 880 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V3_Val0_0_0(i)
				End If
				
			Next 
			
			
			' V3_Val0 is fired by 9 to 21, 31 to 45 and ch_Teki1_1_MAX. Indices 0 to 8 and 22 to
			' 30 never fire it. The Px limit for 31 to 42 is 1440.
			For i = 31 To 42
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1440 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V3_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 43 To 45
				
				' For 43 to 45 this block keeps the 8400 end along with the widest Px limit of the
				' V3 blocks, 1520.
				If m_GameTime >= 600 And m_GameTime <= 8400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1520 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V3_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				
				If m_GameTime >= 600 And m_GameTime <= 9400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V3_Val0_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_V3_Val0_0_0()
			
			
			' MJ_V3_Val0 is fired only by 31 to 33. Its Px limit of 1480 is wider than the 1440
			' those same indices get in V3_Val0. At Px 1460, enemy 32 fires MJ_V3_Val0 and not
			' V3_Val0.
			For i = 31 To 33
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_MJ_V3_Val0_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_MJ_V3_Val0_0_0()
			
			
			' V3_Val1 is fired by 34 to 38, 43 to 45 and ch_Teki1_1_MAX. Indices 9 to 33 fire
			' V3_Val0 but are left out here.
			For i = 34 To 38
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1440 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V3_Val1_0_0(i)
				End If
				
			Next 
			
			
			For i = 43 To 45
				
				If m_GameTime >= 600 And m_GameTime <= 8400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V3_Val1_0_0(i)
				End If
				
			Next 
			
			
			For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				
				If m_GameTime >= 600 And m_GameTime <= 9400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V3_Val1_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_V3_Val1_0_0()
			
			
			' In V5_Val0, index 28 is allowed Px up to 1480, while 29 and 30 in the next block
			' stop at 1210.
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V5_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 29 To 30
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V5_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 31 To 38
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V5_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				
				If m_GameTime >= 600 And m_GameTime <= 9400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V5_Val0_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_V5_Val0_0_0()
			
			
			' V5_Val1 is fired only by ch_Teki1_1_MAX, with the same 9400 end and -160 to 880 Py
			' band as its V5_Val0 block.
			For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				
				If m_GameTime >= 600 And m_GameTime <= 9400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_V5_Val1_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_V5_Val1_0_0()
			
			
			' MJ_V5_Val0 takes 31 to 38, the same indices and bounds as the 31 to 38 block of
			' V5_Val0. Both patterns are therefore fired together by these enemies.
			For i = 31 To 38
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880) Then
					Call SetTeki1_1_MJ_V5_Val0_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_MJ_V5_Val0_0_0()
			
			
			For i = 19 To 19
				
				' For indices 19, 28 and 31 to 38, V7 uses a window ending at 7200 rather than
				' 6400. Indices 43 to 45 keep their 8400 end.
				If m_GameTime >= 600 And m_GameTime <= 7200 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1040 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V7_Val0_0_0(i)
				End If
				
			Next 
			
			
			' Index 28 and, below, 31 to 38 may reach Px 1520 for V7. Index 19 above stops at
			' 1040.
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 7200 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1520 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V7_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 31 To 38
				
				If m_GameTime >= 600 And m_GameTime <= 7200 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1520 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V7_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 43 To 45
				
				If m_GameTime >= 600 And m_GameTime <= 8400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1520 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V7_Val0_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_V7_Val0_0_0()
			
			
			' The V9 patterns are fired only by ch_Teki1_1_MAX and use Py 60 to 660, unlike the
			' -160 to 880 band this enemy gets for V3 and V5. At Py 700 it fires V3_Val0 but not
			' V9_Val0.
			For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				
				If m_GameTime >= 600 And m_GameTime <= 9400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V9_Val0_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_V9_Val0_0_0()
			
			
			For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				
				If m_GameTime >= 600 And m_GameTime <= 9400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1480 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_V9_Val1_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_V9_Val1_0_0()
			
			
			' The Bw_U_V1 and Bw_D_V1 blocks use Px up to 1080, except index 19, which fires only
			' between 300 and 880.
			For i = 9 To 18
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_U_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 19 To 19
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 300 And ch_Teki1_1_Px(i) <= 880 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_U_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 20 To 21
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_U_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 28 To 30
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_U_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 34 To 45
				
				' Indices 34 to 45 share one block here with the 8400 end. As a result, 34 to 42
				' fire Bw_U_V1_Val0 for 2000 time units longer than in the Bw_U_V1_Val1 blocks,
				' which end at 6400.
				If m_GameTime >= 600 And m_GameTime <= 8400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_U_V1_Val0_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_Bw_U_V1_Val0_0_0()
			
			
			' Bw_U_V1_Val1 narrows Px further: 880 for 34 to 38 and 980 for 43 to 45. Enemy 36 at
			' Px 950 fires Bw_U_V1_Val0 but not Val1.
			For i = 19 To 19
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 300 And ch_Teki1_1_Px(i) <= 880 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_U_V1_Val1_0_0(i)
				End If
				
			Next 
			
			
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_U_V1_Val1_0_0(i)
				End If
				
			Next 
			
			
			For i = 34 To 38
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 880 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_U_V1_Val1_0_0(i)
				End If
				
			Next 
			
			
			For i = 43 To 45
				
				If m_GameTime >= 600 And m_GameTime <= 8400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 980 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_U_V1_Val1_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_Bw_U_V1_Val1_0_0()
			
			
			' Bw_U_V1_Val2 and Bw_U_V1_Val3 are fired only by index 28, each with one Set block
			' followed by its Move.
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_U_V1_Val2_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_Bw_U_V1_Val2_0_0()
			
			
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_U_V1_Val3_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_Bw_U_V1_Val3_0_0()
			
			
			' Bw_D_V1_Val0 is fired by 9 to 21, 28 and 39 to 45. Unlike Bw_U_V1_Val0, it leaves
			' out 29 to 38, so enemy 35 fires the Bw_U pattern and not this one.
			For i = 9 To 18
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_D_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 19 To 19
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 300 And ch_Teki1_1_Px(i) <= 880 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_D_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 20 To 21
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_D_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_D_V1_Val0_0_0(i)
				End If
				
			Next 
			
			
			' Indices 39 to 45 share the 8400 end here. Enemies 39 to 42 keep firing this pattern
			' until 8400, even though their U_V1 and D_V1 blocks end at 6400.
			For i = 39 To 45
				
				If m_GameTime >= 600 And m_GameTime <= 8400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_D_V1_Val0_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_Bw_D_V1_Val0_0_0()
			
			
			' Bw_D_V1_Val1 is fired by 28 and 43 to 45, and Bw_D_V1_Val2 below by 28 alone. Both
			' keep the 1080 Px limit.
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_D_V1_Val1_0_0(i)
				End If
				
			Next 
			
			
			For i = 43 To 45
				
				If m_GameTime >= 600 And m_GameTime <= 8400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_D_V1_Val1_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_Bw_D_V1_Val1_0_0()
			
			
			For i = 28 To 28
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_D_V1_Val2_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_Bw_D_V1_Val2_0_0()
			
			
			For i = 34 To 38
				
				' The two Bw A_D patterns fire only while Px is 100 to 780. This is the lowest
				' upper Px limit in this routine.
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 780 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_H_A_D_V1_Val0_0_0(i)
				End If
				
			Next 
			
			MoveTeki1_1_Bw_H_A_D_V1_Val0_0_0()
			
			
			' Bw_M_A_D_V1_Val0 has exactly the same indices and bounds as Bw_H_A_D_V1_Val0 above.
			' Enemies 34 to 38 fire both in the same frame, or neither.
			For i = 34 To 38
				
				If m_GameTime >= 600 And m_GameTime <= 6400 And (ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 780 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660) Then
					Call SetTeki1_1_Bw_M_A_D_V1_Val0_0_0(i)
				End If
				
			Next 
			
			' This is the last Move in the routine. When the routine returns, every pattern listed
			' here has had its Set checks and one Move for this frame.
			MoveTeki1_1_Bw_M_A_D_V1_Val0_0_0()
		End If
		
	End Sub
End Class

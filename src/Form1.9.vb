' Draws every active shot in the ch_Jiki1_1_Shot1_1 pool onto a bitmap supplied by the caller, and
' resets the three-dimensional ch_Jiki1_1_Stb1_1_Shot1_1 state arrays. Drawing happens only while
' m_GameTime is at least -1199: a value of -1200 draws nothing, and -1199 draws. For each active
' slot, m_Jiki_No (1, 2 or 3) picks one of three image sets and m_Back_No (0 to 7) picks the image
' within that set. Each slot may first draw a one-time image beside ch_Jiki1_1_Px/Py, then draws
' the shot rotated about its own position, then tests it against each Teki1_1 object that is
' flagged for it in the Stb table. A box overlap draws four extra images and clears the shot's
' Active flag, which removes it from later frames.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '-------------------------------------

    Private Sub DisplayJiki1_1_1_Shot1_1_1(ByVal CanvasWork As Bitmap)
        ' Index into the shot pool. The loop runs from 0 to ch_Jiki1_1_Shot1_1_MAX inclusive, so
        ' every per-shot array needs at least MAX+1 entries.
        Dim obj_No As Integer
        ' Index into the Teki1_1 objects during the hit test. It also selects the second dimension
        ' of ch_Jiki1_1_Shot1_1_Stb, so that array needs at least ch_Teki1_1_MAX+1 columns.
        Dim sentaku_No_H As Integer
        ' Each active slot creates and disposes its own matrix, so no rotation carries over from
        ' one shot to the next.
        Dim myMatrix As System.Drawing.Drawing2D.Matrix

        '-------------------------------------------------------------------
        'c_情報_自機基_発射1_1_装備1_1_発射1_1-オブジェクトMAX-1_1_3
        'c_情報_自機基_発射1_1_装備1_1_発射1_1-オブジェクトMAX-1_1_4
        '-------------------------------------------------------------------

        If m_GameTime >= -1199 Then

            '-------------------------------------------------------------------
            For obj_No = 0 To ch_Jiki1_1_Shot1_1_MAX

                '---------
                If ch_Jiki1_1_Shot1_1_Active(obj_No) = 1 Then

                    'c_情報_自機基_発射1_1_装備1_1_発射1_1-オブジェクトMAX-1_1_5

                    '-----------------------------
                    If m_Jiki_No = 1 Then

                        '-----------------------------

                        If ch_Jiki1_1_Shot1_1_Stf(obj_No) = 1 Then
                            ' The gate tests the single value ch_Jiki1_1_Shot1_1_No, not a
                            ' per-slot value. When it lies outside 0 to 11, nothing is drawn and
                            ' the Stf flag stays 1, so the image is tried again on the next frame.
                            If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11 Then
                                ' A separate Graphics with no transform draws this image upright.
                                ' It sits at an offset of (120, 2) from ch_Jiki1_1_Px/Py and is
                                ' scaled to 48x56. For example, Px=100 and Py=200 place it from
                                ' (220, 202) to (268, 258).
                                Using gStf As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                ' Background numbers 0 and 1 share the first image. Any m_Back_No
                                ' outside 0 to 7 draws nothing here, yet the flag below is still
                                ' cleared.
                                If m_Back_No = 0 Or m_Back_No = 1 Then
                                    gStf.DrawImage(PicJiki01_Shot1_1_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 2 Then
                                    gStf.DrawImage(PicJiki01_Shot1_2_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 3 Then
                                    gStf.DrawImage(PicJiki01_Shot1_3_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 4 Then
                                    gStf.DrawImage(PicJiki01_Shot1_4_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 5 Then
                                    gStf.DrawImage(PicJiki01_Shot1_5_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 6 Then
                                    gStf.DrawImage(PicJiki01_Shot1_6_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 7 Then
                                    gStf.DrawImage(PicJiki01_Shot1_7_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                End Using
                                ' Clearing the flag makes Stf a one-time trigger: the image is
                                ' drawn once each time something sets the flag to 1, not on every
                                ' frame.
                                ch_Jiki1_1_Shot1_1_Stf(obj_No) = 0
                            End If
                        End If

                        ' This block runs for every active slot, whether or not the Stf image was
                        ' drawn above.
                        If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then
                            Dim g As System.Drawing.Graphics

                            ' ch_Jiki1_1_Shot1_1_Dr is taken as radians and converted to the
                            ' degrees that RotateAt expects. Dr = π/2 gives 90, and with y
                            ' pointing down in GDI+ that turns the sprite clockwise. The pivot is
                            ' the shot's own position, so the sprite spins in place.
                            myMatrix = New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(ch_Jiki1_1_Shot1_1_Dr(obj_No) * 180.0 / Math.PI, New Point(ch_Jiki1_1_Shot1_1_Px(obj_No), ch_Jiki1_1_Shot1_1_Py(obj_No)))
                            ' The transform applies to everything drawn through g from here on,
                            ' including the four hit images further down, so they are rotated with
                            ' the shot.
                            g = System.Drawing.Graphics.FromImage(CanvasWork)
                            g.Transform = myMatrix

                            'c_情報_自機基_発射1_1_装備1_1_発射1_1-オブジェクトMAX-1_1_1

                            If m_Back_No = 0 Or m_Back_No = 1 Then
                                ' The destination is a 40x30 box centred on the shot, and only the
                                ' top-left 40x30 pixels of the source image are copied. A shot at
                                ' (300, 150) fills (280, 135) to (320, 165) before rotation.
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki01_Shot1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 2 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki01_Shot1_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 3 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki01_Shot1_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 4 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki01_Shot1_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 5 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki01_Shot1_5.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 6 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki01_Shot1_6.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 7 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki01_Shot1_7.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If

                            'c_情報_自機基_発射1_1_装備1_1_発射1_1-オブジェクトMAX-1_1_2

                            '-------------------------------------------

                            For sentaku_No_H = 0 To ch_Teki1_1_MAX
                                '------------------------------------

                                '----------------
                                If ch_Jiki1_1_Shot1_1_Stb(obj_No, sentaku_No_H) = 1 Then
                                    'c_情報_自機基_発射1_1_装備1_1_発射1_1-オブジェクトMAX-1_1_Stb

                                    If ch_Teki1_1_Px(sentaku_No_H) >= -120 And ch_Teki1_1_BonBon(sentaku_No_H) = 0 And ch_Jiki1_1_Shot1_1_Px(obj_No) + 50 >= ch_Teki1_1_Px(sentaku_No_H) And ch_Jiki1_1_Shot1_1_Px(obj_No) <= ch_Teki1_1_Px(sentaku_No_H) + 30 And ch_Jiki1_1_Shot1_1_Py(obj_No) + 30 >= ch_Teki1_1_Py(sentaku_No_H) And ch_Jiki1_1_Shot1_1_Py(obj_No) <= ch_Teki1_1_Py(sentaku_No_H) + 30 Then

                                        ' Reached only when the pair is flagged in Stb, the
                                        ' Teki1_1 X is at least -120, its BonBon value is 0, and
                                        ' the boxes overlap: shot X to X+50 against Teki X to
                                        ' X+30, and shot Y to Y+30 against Teki Y to Y+30. A shot
                                        ' at (400, 200) and a Teki at (430, 215) hit, since
                                        ' 450>=430, 400<=460, 230>=215 and 200<=245. A Teki at
                                        ' X=460 misses, since 450<460.
                                        g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(obj_No), ch_Jiki1_1_Shot1_1_Py(obj_No) - 15 - 15, 38, 30)
                                        ' The first pair of 38x30 images sits at the shot's X,
                                        ' with tops 30 above and 0 above its Y. This stacks them
                                        ' just over and at the shot centre line.
                                        g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(obj_No), ch_Jiki1_1_Shot1_1_Py(obj_No) - 15 + 15, 38, 30)

                                        ' The second pair is shifted 10 to the left, with tops 45
                                        ' above and 15 below the shot Y. Together the four images
                                        ' span from Y-45 to Y+45.
                                        g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(obj_No) - 10, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15 - 30, 38, 30)
                                        g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(obj_No) - 10, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15 + 30, 38, 30)

                                        ' Clearing Active drops the shot from later frames, but
                                        ' the Teki loop still runs to its end. A shot that
                                        ' overlaps several flagged objects in one frame therefore
                                        ' draws the hit images once for each of them.
                                        ch_Jiki1_1_Shot1_1_Active(obj_No) = 0
                                        ' Only this shot-to-Teki flag is cleared. No Teki1_1 array
                                        ' such as BonBon or the position is changed here.
                                        ch_Jiki1_1_Shot1_1_Stb(obj_No, sentaku_No_H) = 0

                                    End If

                                End If

                                '----------------

                                '------------------------------------
                            Next sentaku_No_H

                            'c_情報_自機基_発射1_1_装備1_1_発射1_1-オブジェクトMAX-1_1_4
                            g.Dispose()
                            ' The Graphics and matrix are released once per slot, after the hit
                            ' loop, because the hit images still need the rotated g.
                            myMatrix.Dispose()

                        End If

                        '-----------------------------

                    End If

                    '-----------------------------
                    If m_Jiki_No = 2 Then

                        '-----------------------------

                        If ch_Jiki1_1_Shot1_1_Stf(obj_No) = 1 Then
                            ' For set 2 the rules are the same as for set 1, with the same 0 to 11
                            ' gate, the same retry when it fails, and the same (120, 2) offset
                            ' from ch_Jiki1_1_Px/Py. Only the PicJiki02 images differ.
                            If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11 Then
                                ' The upright 48x56 image is placed as in set 1. For example,
                                ' Px=100 and Py=200 again give a top-left corner of (220, 202).
                                Using gStf As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                If m_Back_No = 0 Or m_Back_No = 1 Then
                                    gStf.DrawImage(PicJiki02_Shot2_1_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 2 Then
                                    gStf.DrawImage(PicJiki02_Shot2_2_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 3 Then
                                    gStf.DrawImage(PicJiki02_Shot2_3_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 4 Then
                                    gStf.DrawImage(PicJiki02_Shot2_4_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 5 Then
                                    gStf.DrawImage(PicJiki02_Shot2_5_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 6 Then
                                    gStf.DrawImage(PicJiki02_Shot2_6_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 7 Then
                                    gStf.DrawImage(PicJiki02_Shot2_7_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                End Using
                                ' As in set 1, the flag is cleared only when the gate passed,
                                ' including when m_Back_No picked no image.
                                ch_Jiki1_1_Shot1_1_Stf(obj_No) = 0
                            End If
                        End If

                        ' The m_Jiki_No tests are separate Ifs on one value, so at most one image
                        ' set is drawn for a slot. A value other than 1, 2 or 3 draws nothing and
                        ' runs no hit test for the slot.
                        If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then
                            Dim g As System.Drawing.Graphics

                            ' Set 2 reads the same ch_Jiki1_1_Shot1_1 position and direction
                            ' arrays as set 1, so the shot pool is shared whichever set is in use.
                            myMatrix = New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(ch_Jiki1_1_Shot1_1_Dr(obj_No) * 180.0 / Math.PI, New Point(ch_Jiki1_1_Shot1_1_Px(obj_No), ch_Jiki1_1_Shot1_1_Py(obj_No)))
                            ' This Graphics carries the rotation for both the shot sprite and any
                            ' hit images drawn in this pass.
                            g = System.Drawing.Graphics.FromImage(CanvasWork)
                            g.Transform = myMatrix

                            'c_情報_自機基_発射1_1_装備1_1_発射1_1-オブジェクトMAX-2_1_1

                            If m_Back_No = 0 Or m_Back_No = 1 Then
                                ' The same centred 40x30 box as in set 1, taken from the PicJiki02
                                ' image for background 0 or 1.
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki02_Shot2_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 2 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki02_Shot2_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 3 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki02_Shot2_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 4 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki02_Shot2_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 5 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki02_Shot2_5.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 6 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki02_Shot2_6.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 7 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki02_Shot2_7.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If

                            'c_情報_自機基_発射1_1_装備1_1_発射1_1-オブジェクトMAX-2_1_2

                            '-------------------------------------------

                            For sentaku_No_H = 0 To ch_Teki1_1_MAX
                                '------------------------------------

                                '----------------
                                If ch_Jiki1_1_Shot1_1_Stb(obj_No, sentaku_No_H) = 1 Then
                                    'c_情報_自機基_発射1_1_装備1_1_発射1_1-オブジェクトMAX-2_1_Stb

                                    If ch_Teki1_1_Px(sentaku_No_H) >= -120 And ch_Teki1_1_BonBon(sentaku_No_H) = 0 And ch_Jiki1_1_Shot1_1_Px(obj_No) + 50 >= ch_Teki1_1_Px(sentaku_No_H) And ch_Jiki1_1_Shot1_1_Px(obj_No) <= ch_Teki1_1_Px(sentaku_No_H) + 30 And ch_Jiki1_1_Shot1_1_Py(obj_No) + 30 >= ch_Teki1_1_Py(sentaku_No_H) And ch_Jiki1_1_Shot1_1_Py(obj_No) <= ch_Teki1_1_Py(sentaku_No_H) + 30 Then

                                        ' The hit test and the four-image layout match set 1
                                        ' exactly. Only the sprite drawn beforehand differs
                                        ' between sets.
                                        g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(obj_No), ch_Jiki1_1_Shot1_1_Py(obj_No) - 15 - 15, 38, 30)
                                        g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(obj_No), ch_Jiki1_1_Shot1_1_Py(obj_No) - 15 + 15, 38, 30)

                                        g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(obj_No) - 10, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15 - 30, 38, 30)
                                        g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(obj_No) - 10, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15 + 30, 38, 30)

                                        ' Clearing Active here also ends this shot for all three
                                        ' sets, since the flag lives in the shared pool array.
                                        ch_Jiki1_1_Shot1_1_Active(obj_No) = 0
                                        ch_Jiki1_1_Shot1_1_Stb(obj_No, sentaku_No_H) = 0

                                    End If
                                End If

                                '----------------

                                '------------------------------------
                            Next sentaku_No_H

                            'c_情報_自機基_発射1_1_装備1_1_発射1_1-オブジェクトMAX-2_1_4
                            g.Dispose()
                            ' Released per slot, as in set 1.
                            myMatrix.Dispose()

                        End If

                        '-----------------------------

                    End If

                    '-----------------------------
                    If m_Jiki_No = 3 Then

                        '-----------------------------

                        If ch_Jiki1_1_Shot1_1_Stf(obj_No) = 1 Then
                            ' For set 3 the rules are the same as for set 1, with the PicJiki03
                            ' images and the same retry when ch_Jiki1_1_Shot1_1_No is outside 0 to
                            ' 11.
                            If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11 Then
                                ' Upright 48x56 image at an offset of (120, 2) from
                                ' ch_Jiki1_1_Px/Py, drawn with no rotation.
                                Using gStf As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                                If m_Back_No = 0 Or m_Back_No = 1 Then
                                    gStf.DrawImage(PicJiki03_Shot3_1_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 2 Then
                                    gStf.DrawImage(PicJiki03_Shot3_2_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 3 Then
                                    gStf.DrawImage(PicJiki03_Shot3_3_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 4 Then
                                    gStf.DrawImage(PicJiki03_Shot3_4_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 5 Then
                                    gStf.DrawImage(PicJiki03_Shot3_5_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 6 Then
                                    gStf.DrawImage(PicJiki03_Shot3_6_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                If m_Back_No = 7 Then
                                    gStf.DrawImage(PicJiki03_Shot3_7_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, 56)
                                End If
                                End Using
                                ' One-time trigger, cleared only after the gate passed.
                                ch_Jiki1_1_Shot1_1_Stf(obj_No) = 0
                            End If
                        End If

                        ' Runs for each active slot when m_Jiki_No is 3, with its own matrix and
                        ' Graphics.
                        If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then
                            Dim g As System.Drawing.Graphics

                            ' The angle is converted from radians to degrees around the shot's
                            ' position. Dr = π gives 180, which turns the sprite upside down in
                            ' place.
                            myMatrix = New System.Drawing.Drawing2D.Matrix()
                            myMatrix.RotateAt(ch_Jiki1_1_Shot1_1_Dr(obj_No) * 180.0 / Math.PI, New Point(ch_Jiki1_1_Shot1_1_Px(obj_No), ch_Jiki1_1_Shot1_1_Py(obj_No)))
                            ' The transform set next affects the sprite and the hit images alike.
                            g = System.Drawing.Graphics.FromImage(CanvasWork)
                            g.Transform = myMatrix

                            ' Background numbers 0 and 1 share the first image. Any value outside
                            ' 0 to 7 draws no sprite, but the hit test below still runs.
                            If m_Back_No = 0 Or m_Back_No = 1 Then
                                ' The centred 40x30 destination box and the 40x30 source crop
                                ' match sets 1 and 2.
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki03_Shot3_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 2 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki03_Shot3_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 3 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki03_Shot3_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 4 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki03_Shot3_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 5 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki03_Shot3_5.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 6 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki03_Shot3_6.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If
                            If m_Back_No = 7 Then
                                If obj_No >= 0 And obj_No <= ch_Jiki1_1_Shot1_1_MAX Then g.DrawImage(PicJiki03_Shot3_7.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(obj_No) - 20, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), System.Drawing.GraphicsUnit.Pixel)
                            End If


                            '-------------------------------------------

                            For sentaku_No_H = 0 To ch_Teki1_1_MAX
                                '------------------------------------

                                '----------------
                                If ch_Jiki1_1_Shot1_1_Stb(obj_No, sentaku_No_H) = 1 Then
                                    'c_情報_自機基_発射1_1_装備1_1_発射1_1-オブジェクトMAX-3_1_Stb

                                    If ch_Teki1_1_Px(sentaku_No_H) >= -120 And ch_Teki1_1_BonBon(sentaku_No_H) = 0 And ch_Jiki1_1_Shot1_1_Px(obj_No) + 50 >= ch_Teki1_1_Px(sentaku_No_H) And ch_Jiki1_1_Shot1_1_Px(obj_No) <= ch_Teki1_1_Px(sentaku_No_H) + 30 And ch_Jiki1_1_Shot1_1_Py(obj_No) + 30 >= ch_Teki1_1_Py(sentaku_No_H) And ch_Jiki1_1_Shot1_1_Py(obj_No) <= ch_Teki1_1_Py(sentaku_No_H) + 30 Then

                                        ' Same overlap rule as set 1. For example, a shot at (400,
                                        ' 200) and a Teki at (430, 245) still hit, because
                                        ' 230>=245 is false... is not the case here: 200+30=230 is
                                        ' less than 245, so that pair misses, while a Teki at
                                        ' (430, 230) hits.
                                        g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(obj_No), ch_Jiki1_1_Shot1_1_Py(obj_No) - 15 - 15, 38, 30)
                                        g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(obj_No), ch_Jiki1_1_Shot1_1_Py(obj_No) - 15 + 15, 38, 30)

                                        ' The shifted pair is 10 to the left, 45 above and 15
                                        ' below the shot Y, matching the other sets.
                                        g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(obj_No) - 10, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15 - 30, 38, 30)
                                        g.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(obj_No) - 10, ch_Jiki1_1_Shot1_1_Py(obj_No) - 15 + 30, 38, 30)

                                        ' Removes the shot from later frames, while the rest of
                                        ' this Teki loop continues.
                                        ch_Jiki1_1_Shot1_1_Active(obj_No) = 0
                                        ' Clears only this pair's flag and leaves the other Teki
                                        ' flags for this shot unchanged.
                                        ch_Jiki1_1_Shot1_1_Stb(obj_No, sentaku_No_H) = 0

                                    End If

                                End If

                                '----------------

                                '------------------------------------
                            Next sentaku_No_H

                            'c_情報_自機基_発射1_1_装備1_1_発射1_1-オブジェクトMAX-3_1_4
                            g.Dispose()
                            ' Released per slot, after the hit loop has used the rotated g.
                            myMatrix.Dispose()

                        End If

                        '-----------------------------

                    End If

                    '-------------------------------

                End If

                '-----------
            Next obj_No
            '-------------------------------------------------------------------

        End If

    End Sub


    ''' <summary>
    ''' Sets every element of the six ch_Jiki1_1_Stb1_1_Shot1_1 arrays to the same starting state.
    ''' The loop nesting follows the index order (Teki, shot, Stb index), so each array must be at
    ''' least (ch_Teki1_1_MAX+1) x (ch_Jiki1_1_Shot1_1_MAX+1) x (ch_Jiki1_1_Stb1_1_Shot1_1_MAX+1).
    ''' With maxima of 9, 19 and 4, that is 10*20*5 = 1000 elements per array.
    ''' </summary>
    Private Sub InitJiki1_1_Stb1_1_Shot1_1()
        '-------------------------------------------------------------------
        'c_情報_自機基_装備1_1_発射1_1-オブジェクトMAX-オブジェクト敵MAX-ステルス内部MAX

        Dim obj_No_H As Integer
        ' Indexes the second dimension, which is sized by the shot-pool maximum.
        Dim obj_No_2 As Integer
        ' Indexes the third dimension, which is sized by ch_Jiki1_1_Stb1_1_Shot1_1_MAX.
        Dim sentaku_No As Integer

        '-----------------

        For obj_No_H = 0 To ch_Teki1_1_MAX
            ' Every bound is inclusive, so a maximum of 0 still resets one element in that
            ' dimension.
            For obj_No_2 = 0 To ch_Jiki1_1_Shot1_1_MAX
                ' The innermost loop walks the last index, giving one contiguous run of elements
                ' per (Teki, shot) pair.
                For sentaku_No = 0 To ch_Jiki1_1_Stb1_1_Shot1_1_MAX

                    '-----------------------------------

                    ch_Jiki1_1_Stb1_1_Shot1_1_Px(obj_No_H, obj_No_2, sentaku_No) = -2550
                    ' Every entry starts at (-2550, -3550) rather than at the origin, so an entry
                    ' that is read before it is set gets these coordinates.
                    ch_Jiki1_1_Stb1_1_Shot1_1_Py(obj_No_H, obj_No_2, sentaku_No) = -3550
                    ' The step values start at zero, so an entry does not move until something
                    ' gives it a nonzero step.
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dx(obj_No_H, obj_No_2, sentaku_No) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dy(obj_No_H, obj_No_2, sentaku_No) = 0
                    ' Every entry starts inactive. Anything that uses these arrays would need to
                    ' set this to a nonzero value before treating the entry as live.
                    ch_Jiki1_1_Stb1_1_Shot1_1_Active(obj_No_H, obj_No_2, sentaku_No) = 0
                    ' The Sxyct counter also starts at zero, so it begins counting from the same
                    ' point for every entry after each reset.
                    ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(obj_No_H, obj_No_2, sentaku_No) = 0

                    '-----------------------------------

                Next sentaku_No
            Next obj_No_2
        Next obj_No_H

        '-------------------------------------------------------------------

    End Sub

    '-------------------------------------

End Class

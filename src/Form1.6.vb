' Copies pieces of a supplied image onto a caller-owned bitmap, at positions taken from Form1
' position fields. Each routine opens its own Graphics on CanvasWork and disposes it before
' returning. Every DrawImage call uses source and destination rectangles of equal size in pixel
' units, so pieces are copied 1:1 with no scaling. Each routine repeats its drawing one B1280 step
' to the right, so its content appears twice side by side. Routines that read the same position
' fields move together, and later calls paint over earlier ones wherever their pieces overlap.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Horizontal step between the two side-by-side copies each routine draws. Pieces of the left
    ''' copy start at offsets below 1280, and the right copy repeats them 1280 further along.
    ''' </summary>
    Private Const B1280 As Integer = 1280
    ''' <summary>
    ''' Height of one band. Bottom-aligned pieces are placed at Py + B720 minus their own height, so
    ''' their lower edge lands exactly at Py + 720.
    ''' </summary>
    Private Const B720 As Integer = 720

    ''' <summary>
    ''' Copies the region from (0,0) to (1280,720) of Img as a 4-by-4 grid of 320x180 tiles, twice:
    ''' first at (Px + 1280, Py), then at (Px, Py). Each tile's destination offset equals its source
    ''' offset, so the grid reassembles the region unchanged. The two copies abut without
    ''' overlapping, so for any Px from -1280 to 0 they cover x from 0 to 1280 with no gap. For
    ''' example, with Px = -300 the left copy spans -300 to 979 and the right copy spans 980 to
    ''' 2259.
    ''' </summary>
    Private Sub DisplayOkunoBack0_0_0_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        ' Every call below draws into CanvasWork itself, so the result stays in the caller's
        ' bitmap after this routine returns.
        Dim g As Graphics = Graphics.FromImage(CanvasWork)

        ' Right-hand copy, shifted by B1280. Tiles go quadrant by quadrant, each 640x360 quadrant
        ' as four tiles: the left column's top pair, the right column's top pair, then the two
        ' bottom pairs. The quadrants follow in the order top-left, bottom-left, top-right,
        ' bottom-right.
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + B1280, ch_Back0_0_0_Py), New Size(320, 180)),
        New Rectangle(New Point(0, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + B1280, ch_Back0_0_0_Py + 180), New Size(320, 180)),
        New Rectangle(New Point(0, 180), New Size(320, 180)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 320 + B1280, ch_Back0_0_0_Py), New Size(320, 180)),
        New Rectangle(New Point(320, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 320 + B1280, ch_Back0_0_0_Py + 180), New Size(320, 180)),
        New Rectangle(New Point(320, 180), New Size(320, 180)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + B1280, ch_Back0_0_0_Py + 360), New Size(320, 180)),
        New Rectangle(New Point(0, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + B1280, ch_Back0_0_0_Py + 540), New Size(320, 180)),
        New Rectangle(New Point(0, 540), New Size(320, 180)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 320 + B1280, ch_Back0_0_0_Py + 360), New Size(320, 180)),
        New Rectangle(New Point(320, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 320 + B1280, ch_Back0_0_0_Py + 540), New Size(320, 180)),
        New Rectangle(New Point(320, 540), New Size(320, 180)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640 + B1280, ch_Back0_0_0_Py), New Size(320, 180)),
        New Rectangle(New Point(640, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640 + B1280, ch_Back0_0_0_Py + 180), New Size(320, 180)),
        New Rectangle(New Point(640, 180), New Size(320, 180)), GraphicsUnit.Pixel)

        ' The offset 640 + 320 equals the source x of 960, which keeps destination and source
        ' aligned tile for tile.
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320 + B1280, ch_Back0_0_0_Py), New Size(320, 180)),
        New Rectangle(New Point(960, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320 + B1280, ch_Back0_0_0_Py + 180), New Size(320, 180)),
        New Rectangle(New Point(960, 180), New Size(320, 180)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640 + B1280, ch_Back0_0_0_Py + 360), New Size(320, 180)),
        New Rectangle(New Point(640, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640 + B1280, ch_Back0_0_0_Py + 540), New Size(320, 180)),
        New Rectangle(New Point(640, 540), New Size(320, 180)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320 + B1280, ch_Back0_0_0_Py + 360), New Size(320, 180)),
        New Rectangle(New Point(960, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320 + B1280, ch_Back0_0_0_Py + 540), New Size(320, 180)),
        New Rectangle(New Point(960, 540), New Size(320, 180)), GraphicsUnit.Pixel)


        ' Left-hand copy at the unshifted position, in the same tile order. The two copies never
        ' overlap, so drawing this one second does not change the result.
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py), New Size(320, 180)),
        New Rectangle(New Point(0, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py + 180), New Size(320, 180)),
        New Rectangle(New Point(0, 180), New Size(320, 180)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py), New Size(320, 180)),
        New Rectangle(New Point(320, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py + 180), New Size(320, 180)),
        New Rectangle(New Point(320, 180), New Size(320, 180)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py + 360), New Size(320, 180)),
        New Rectangle(New Point(0, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
             New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py + 540), New Size(320, 180)),
         New Rectangle(New Point(0, 540), New Size(320, 180)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py + 360), New Size(320, 180)),
        New Rectangle(New Point(320, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py + 540), New Size(320, 180)),
        New Rectangle(New Point(320, 540), New Size(320, 180)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640, ch_Back0_0_0_Py), New Size(320, 180)),
        New Rectangle(New Point(640, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640, ch_Back0_0_0_Py + 180), New Size(320, 180)),
        New Rectangle(New Point(640, 180), New Size(320, 180)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320, ch_Back0_0_0_Py), New Size(320, 180)),
        New Rectangle(New Point(960, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320, ch_Back0_0_0_Py + 180), New Size(320, 180)),
        New Rectangle(New Point(960, 180), New Size(320, 180)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
        New Rectangle(New Point(ch_Back0_0_0_Px + 640, ch_Back0_0_0_Py + 360), New Size(320, 180)),
    New Rectangle(New Point(640, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640, ch_Back0_0_0_Py + 540), New Size(320, 180)),
        New Rectangle(New Point(640, 540), New Size(320, 180)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
        New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320, ch_Back0_0_0_Py + 360), New Size(320, 180)),
    New Rectangle(New Point(960, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
            New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320, ch_Back0_0_0_Py + 540), New Size(320, 180)),
        New Rectangle(New Point(960, 540), New Size(320, 180)), GraphicsUnit.Pixel)
        ' Disposes only the Graphics; CanvasWork and Img remain with the caller.
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Copies a 1280x70 strip from the top rows of Img as four 320x70 pieces and lays it along the
    ''' bottom of the 720-high band. The strip's y is Py + 720 - 70, so for Py = 0 it covers rows
    ''' 650 to 719. The strip is drawn twice, at x offsets 0 and B1280 from Px, giving one
    ''' continuous strip 2560 wide.
    ''' </summary>
    Private Sub DisplayBack2_0_0_Bou01_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Dim g As Graphics = Graphics.FromImage(CanvasWork)

        g.DrawImage(Img,
                                    New Rectangle(New Point(ch_Back2_0_0_Bou00_Px, ch_Back2_0_0_Bou00_Py + B720 - 70), New Size(320, 70)),
                                New Rectangle(New Point(0, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
                                    New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 320, ch_Back2_0_0_Bou00_Py + B720 - 70), New Size(320, 70)),
                                New Rectangle(New Point(320, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
                                    New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 640, ch_Back2_0_0_Bou00_Py + B720 - 70), New Size(320, 70)),
                                New Rectangle(New Point(640, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
        New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 960, ch_Back2_0_0_Bou00_Py + B720 - 70), New Size(320, 70)),
    New Rectangle(New Point(960, 0), New Size(320, 70)), GraphicsUnit.Pixel)

        ' Second copy. The offsets 1600, 1920 and 2240 are B1280 plus 320, 640 and 960 written out
        ' as literals, so changing B1280 moves only the first piece of this copy.
        g.DrawImage(Img,
                        New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + B1280, ch_Back2_0_0_Bou00_Py + B720 - 70), New Size(320, 70)),
                    New Rectangle(New Point(0, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
                        New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 1600, ch_Back2_0_0_Bou00_Py + B720 - 70), New Size(320, 70)),
                    New Rectangle(New Point(320, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
                        New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 1920, ch_Back2_0_0_Bou00_Py + B720 - 70), New Size(320, 70)),
                    New Rectangle(New Point(640, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
    New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 2240, ch_Back2_0_0_Bou00_Py + B720 - 70), New Size(320, 70)),
New Rectangle(New Point(960, 0), New Size(320, 70)), GraphicsUnit.Pixel)

        g.Dispose()
    End Sub

    ''' <summary>
    ''' Stamps the single 182x236 piece at (0,0) of Img four times, 640 apart: at x = Px, Px + 640,
    ''' Px + 1280 and Px + 1920. The stamps are bottom-aligned at y = Py + 720 - 236 = Py + 484. Its
    ''' position comes from the ch_Back3_0_0_Wdu00 fields, which DisplayBack2_0_0_Wu00_Ptn1_1_1 and
    ''' DisplayBack2_0_0_Wd01_Ptn1_1_1 also read, so all three routines move together.
    ''' </summary>
    Private Sub DisplayBack2_0_0_Wd00_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Dim g As Graphics = Graphics.FromImage(CanvasWork)

        g.DrawImage(Img,
                                    New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)),
                                New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
                        New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 640, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)),
                    New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)

        ' These two stamps repeat the first pair one B1280 step to the right. The offset 1920 is
        ' B1280 + 640 written as a literal, so it does not follow B1280.
        g.DrawImage(Img,
                        New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + B1280, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)),
                    New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
    New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 1920, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)),
New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)

        g.Dispose()
    End Sub

    ''' <summary>
    ''' Same placement as DisplayBack2_0_0_Wd00_Ptn1_1_1, shifted 70 pixels right; for Px = 0 the
    ''' four stamps start at x = 70, 710, 1350 and 1990. The pieces are 182 wide and the shift is
    ''' only 70, so each stamp overlaps the matching stamp of that routine by 112 pixels. Which one
    ''' shows on top where both are opaque depends on call order.
    ''' </summary>
    Private Sub DisplayBack2_0_0_Wu00_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Dim g As Graphics = Graphics.FromImage(CanvasWork)

        g.DrawImage(Img,
                                    New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)),
                                New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
                        New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70 + 640, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)),
                    New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
                        New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70 + B1280, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)),
                    New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        ' Here too the 1920 offset is a literal sum with B1280 rather than derived from it.
        g.DrawImage(Img,
    New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70 + 1920, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)),
New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)

        g.Dispose()
    End Sub

    ''' <summary>
    ''' Same four-piece 1280x70 strip as DisplayBack2_0_0_Bou01_Ptn1_1_1, read from the same top
    ''' rows of Img. It is aligned to the top of the band at y = Py instead of the bottom, so for Py
    ''' = 0 it covers rows 0 to 69. Both routines read the ch_Back2_0_0_Bou00 fields, so the two
    ''' strips always sit 650 rows apart.
    ''' </summary>
    Private Sub DisplayBack2_0_0_Bou02_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Dim g As Graphics = Graphics.FromImage(CanvasWork)

        g.DrawImage(Img,
                                    New Rectangle(New Point(ch_Back2_0_0_Bou00_Px, ch_Back2_0_0_Bou00_Py), New Size(320, 70)),
                                New Rectangle(New Point(0, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
                                    New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 320, ch_Back2_0_0_Bou00_Py), New Size(320, 70)),
                                New Rectangle(New Point(320, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
                                    New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 640, ch_Back2_0_0_Bou00_Py), New Size(320, 70)),
                                New Rectangle(New Point(640, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
                                    New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 960, ch_Back2_0_0_Bou00_Py), New Size(320, 70)),
                                New Rectangle(New Point(960, 0), New Size(320, 70)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
                        New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + B1280, ch_Back2_0_0_Bou00_Py), New Size(320, 70)),
                    New Rectangle(New Point(0, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        ' As in the bottom strip, 1600, 1920 and 2240 are literal sums with B1280.
        g.DrawImage(Img,
                        New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 1600, ch_Back2_0_0_Bou00_Py), New Size(320, 70)),
                    New Rectangle(New Point(320, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
                        New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 1920, ch_Back2_0_0_Bou00_Py), New Size(320, 70)),
                    New Rectangle(New Point(640, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img,
    New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 2240, ch_Back2_0_0_Bou00_Py), New Size(320, 70)),
New Rectangle(New Point(960, 0), New Size(320, 70)), GraphicsUnit.Pixel)

        g.Dispose()
    End Sub

    ''' <summary>
    ''' Top-aligned counterpart of DisplayBack2_0_0_Wd00_Ptn1_1_1. It draws the same four 182x236
    ''' stamps at Px, Px + 640, Px + 1280 and Px + 1920, with their upper edge at Py, so for Py = 0
    ''' they cover rows 0 to 235.
    ''' </summary>
    Private Sub DisplayBack2_0_0_Wd01_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Dim g As Graphics = Graphics.FromImage(CanvasWork)

        g.DrawImage(Img,
                                    New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)),
                                New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
                        New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 640, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)),
                    New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)

        g.DrawImage(Img,
                        New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + B1280, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)),
                    New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        ' Offset 1920 is again B1280 + 640 written out, matching the bottom-aligned routine stamp
        ' for stamp.
        g.DrawImage(Img,
    New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 1920, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)),
New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)

        g.Dispose()
    End Sub

End Class

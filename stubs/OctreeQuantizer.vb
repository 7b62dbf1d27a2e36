' Stand-in for the outside GIFConversion library that ImageFunctions.SaveImage uses to turn a
' bitmap into an 8bpp indexed one before it is saved as GIF. Written from its callers: an octree
' colour quantizer.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace Global.GIFConversion

    Public Class OctreeQuantizer

        Private MaxColors As Integer
        Private MaxColorBits As Integer
        Private Root As Node
        Private Leaves As Integer
        ''' <summary>
        ''' The nodes that have children, per tree level; reducing merges the deepest first.
        ''' </summary>
        Private Reducible() As ArrayList

        Private Class Node
            Public Children(7) As Node
            Public IsLeaf As Boolean
            Public PixelCount As Long
            Public Red As Long, Green As Long, Blue As Long
            Public PaletteIndex As Integer
        End Class

        ''' <summary>
        ''' maxColors is the largest palette size (at most 256); maxColorBits the depth of the tree,
        ''' that is how many bits of each channel tell colours apart (1 to 8).
        ''' </summary>
        Public Sub New(ByVal maxColors As Integer, ByVal maxColorBits As Integer)
            Me.MaxColors = Math.Max(1, Math.Min(256, maxColors))
            Me.MaxColorBits = Math.Max(1, Math.Min(8, maxColorBits))
        End Sub

        Public Function Quantize(ByVal source As Bitmap) As Bitmap
            Dim Width As Integer = source.Width, Height As Integer = source.Height
            Dim Pixels(Width * Height - 1) As Integer
            Dim SourceData As BitmapData = source.LockBits(New Rectangle(0, 0, Width, Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            For y As Integer = 0 To Height - 1
                Marshal.Copy(New IntPtr(SourceData.Scan0.ToInt64 + CLng(y) * SourceData.Stride), Pixels, y * Width, Width)
            Next
            source.UnlockBits(SourceData)

            Root = New Node
            Leaves = 0
            ReDim Reducible(MaxColorBits)
            For i As Integer = 0 To MaxColorBits
                Reducible(i) = New ArrayList
            Next
            For Each Pixel As Integer In Pixels
                AddColor(Root, Pixel, 0)
                While Leaves > MaxColors
                    Reduce()
                End While
            Next

            Dim Palette As New ArrayList
            BuildPalette(Root, Palette)
            Dim Result As New Bitmap(Width, Height, PixelFormat.Format8bppIndexed)
            Dim ResultPalette As ColorPalette = Result.Palette
            For i As Integer = 0 To ResultPalette.Entries.Length - 1
                If i < Palette.Count Then ResultPalette.Entries(i) = CType(Palette(i), Color) Else ResultPalette.Entries(i) = Color.Black
            Next
            Result.Palette = ResultPalette

            Dim ResultData As BitmapData = Result.LockBits(New Rectangle(0, 0, Width, Height), ImageLockMode.WriteOnly, PixelFormat.Format8bppIndexed)
            Dim Row(ResultData.Stride - 1) As Byte
            For y As Integer = 0 To Height - 1
                For x As Integer = 0 To Width - 1
                    Row(x) = CByte(FindIndex(Pixels(y * Width + x)))
                Next
                Marshal.Copy(Row, 0, New IntPtr(ResultData.Scan0.ToInt64 + CLng(y) * ResultData.Stride), ResultData.Stride)
            Next
            Result.UnlockBits(ResultData)
            Return Result
        End Function

        ''' <summary>
        ''' The child at each level is picked by one bit of red, green and blue, from the highest bit
        ''' down.
        ''' </summary>
        Private Function ChildIndex(ByVal Pixel As Integer, ByVal Level As Integer) As Integer
            Dim Shift As Integer = 7 - Level
            Return (((Pixel >> (16 + Shift)) And 1) << 2) Or (((Pixel >> (8 + Shift)) And 1) << 1) Or ((Pixel >> Shift) And 1)
        End Function

        Private Sub AddColor(ByVal Current As Node, ByVal Pixel As Integer, ByVal Level As Integer)
            While Not Current.IsLeaf
                If Level = MaxColorBits Then
                    Current.IsLeaf = True
                    Leaves += 1
                    Exit While
                End If
                Dim Index As Integer = ChildIndex(Pixel, Level)
                If Current.Children(Index) Is Nothing Then
                    If Not HasChildren(Current) Then Reducible(Level).Add(Current)
                    Current.Children(Index) = New Node
                End If
                Current = Current.Children(Index)
                Level += 1
            End While
            Current.PixelCount += 1
            Current.Red += (Pixel >> 16) And &HFF
            Current.Green += (Pixel >> 8) And &HFF
            Current.Blue += Pixel And &HFF
        End Sub

        Private Function HasChildren(ByVal Current As Node) As Boolean
            For Each Child As Node In Current.Children
                If Not Child Is Nothing Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' Merges the children of the deepest reducible node into it, so it becomes one leaf.
        ''' </summary>
        Private Sub Reduce()
            Dim Level As Integer = MaxColorBits - 1
            While Reducible(Level).Count = 0
                Level -= 1
            End While
            Dim Current As Node = CType(Reducible(Level)(Reducible(Level).Count - 1), Node)
            Reducible(Level).RemoveAt(Reducible(Level).Count - 1)
            For i As Integer = 0 To 7
                Dim Child As Node = Current.Children(i)
                If Not Child Is Nothing Then
                    Current.PixelCount += Child.PixelCount
                    Current.Red += Child.Red
                    Current.Green += Child.Green
                    Current.Blue += Child.Blue
                    ' Each child is a leaf here, because deeper levels are reduced first.
                    Leaves -= 1
                    Current.Children(i) = Nothing
                End If
            Next
            Current.IsLeaf = True
            Leaves += 1
        End Sub

        Private Sub BuildPalette(ByVal Current As Node, ByVal Palette As ArrayList)
            If Current.IsLeaf Then
                Current.PaletteIndex = Palette.Count
                Palette.Add(Color.FromArgb(CInt(Current.Red \ Current.PixelCount), CInt(Current.Green \ Current.PixelCount), CInt(Current.Blue \ Current.PixelCount)))
                Exit Sub
            End If
            For Each Child As Node In Current.Children
                If Not Child Is Nothing Then BuildPalette(Child, Palette)
            Next
        End Sub

        Private Function FindIndex(ByVal Pixel As Integer) As Integer
            Dim Current As Node = Root
            Dim Level As Integer = 0
            While Not Current.IsLeaf
                Current = Current.Children(ChildIndex(Pixel, Level))
                Level += 1
            End While
            Return Current.PaletteIndex
        End Function

    End Class

End Namespace

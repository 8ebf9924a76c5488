' Stand-in for the LEADTOOLS raster ActiveX control (AxLEADLib.AxLEAD): loads a picture file and paints it with System.Drawing.
Imports System.ComponentModel
Imports System.Drawing.Imaging

Namespace AxLEADLib

    ''' <summary>
    ''' A picture box. From the outside in it paints the outer edge (FrameOuterThickness, raised),
    ''' the frame (FrameThickness in FrameColor) and the inner edge (FrameInnerThickness, sunken),
    ''' then the picture inside: PaintSizeMode 0 at its own size, any other mode scaled to fit with
    ''' its aspect ratio kept (the programs use 3).
    ''' The designers give it no size (the original keeps it in OcxState), so when none is set
    ''' during initialisation it takes the room left in its parent below and right of its
    ''' location, less a 4-pixel margin.
    ''' </summary>
    Public Class AxLEAD
        Inherits Control
        Implements ISupportInitialize

        Private Const mcintMargin As Integer = 4

        Private mImage As Bitmap
        Private mintPaintSizeMode As Short
        Private mintFrameThickness As Short
        Private mintFrameInnerThickness As Short
        Private mintFrameOuterThickness As Short
        Private mFrameColor As Color = Color.Black
        Private mblnInit As Boolean
        Private mblnSized As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        ''' <summary>The saved ActiveX state from the designer's resources; nothing here reads it.</summary>
        Public Property OcxState As AxHost.State

        Public Property PaintSizeMode As Short
            Get
                Return mintPaintSizeMode
            End Get
            Set(ByVal value As Short)
                mintPaintSizeMode = value
                Invalidate()
            End Set
        End Property

        Public Property FrameThickness As Short
            Get
                Return mintFrameThickness
            End Get
            Set(ByVal value As Short)
                mintFrameThickness = value
                Invalidate()
            End Set
        End Property

        Public Property FrameInnerThickness As Short
            Get
                Return mintFrameInnerThickness
            End Get
            Set(ByVal value As Short)
                mintFrameInnerThickness = value
                Invalidate()
            End Set
        End Property

        Public Property FrameOuterThickness As Short
            Get
                Return mintFrameOuterThickness
            End Get
            Set(ByVal value As Short)
                mintFrameOuterThickness = value
                Invalidate()
            End Set
        End Property

        Public Property FrameColor As Color
            Get
                Return mFrameColor
            End Get
            Set(ByVal value As Color)
                mFrameColor = value
                Invalidate()
            End Set
        End Property

        ''' <summary>0 (or False) removes the picture.</summary>
        Public WriteOnly Property Bitmap As Integer
            Set(ByVal value As Integer)
                If value <> 0 Then Throw New NotSupportedException("Only 0 (no picture) can be assigned to Bitmap.")
                SetImage(Nothing)
            End Set
        End Property

        ''' <summary>
        ''' Loads page number page (from 1) of a picture file. bits 24 gives a 24-bit colour
        ''' picture, other values a 32-bit one. One page is held, so pages (how many to load) has
        ''' no further effect. A file that cannot be read throws and leaves the picture as it was.
        ''' </summary>
        Public Sub Load(ByVal file As String, ByVal bits As Short, ByVal page As Short, ByVal pages As Short)
            Dim bmp As Bitmap

            If IO.Path.DirectorySeparatorChar = "/"c Then file = file.Replace("\"c, "/"c)

            Using img As Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(file)))
                If page > 1 Then img.SelectActiveFrame(FrameDimension.Page, page - 1)
                bmp = New Bitmap(img.Width, img.Height, If(bits = 24, PixelFormat.Format24bppRgb, PixelFormat.Format32bppArgb))
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.DrawImage(img, 0, 0, img.Width, img.Height)
                End Using
            End Using
            SetImage(bmp)
        End Sub

        ''' <summary>
        ''' Fills the picture with a Windows colour value (&amp;H00BBGGRR). Without a picture, one
        ''' the size of the control is made.
        ''' </summary>
        Public Sub Fill(ByVal color As UInteger)
            Dim bmp As Bitmap = mImage

            If bmp Is Nothing Then bmp = New Bitmap(Math.Max(1, ClientSize.Width), Math.Max(1, ClientSize.Height), PixelFormat.Format24bppRgb)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(ColorTranslator.FromWin32(CInt(color)))
            End Using
            SetImage(bmp)
        End Sub

        Private Sub SetImage(ByVal bmp As Bitmap)
            If mImage IsNot Nothing AndAlso mImage IsNot bmp Then mImage.Dispose()
            mImage = bmp
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mblnInit = True
            mblnSized = False
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mblnInit = False
            If Not mblnSized AndAlso Parent IsNot Nothing Then
                'その場所から親の右下まで。ただし下にある兄弟コントロール（品番ラベル等）の上で止める
                Dim intRight As Integer = Parent.ClientSize.Width - mcintMargin
                Dim intBottom As Integer = Parent.ClientSize.Height - mcintMargin
                For Each ctl As Control In Parent.Controls
                    If ctl IsNot Me AndAlso ctl.Top > Top AndAlso ctl.Left < intRight AndAlso ctl.Right > Left Then
                        intBottom = Math.Min(intBottom, ctl.Top - mcintMargin)
                    End If
                Next
                Size = New Size(Math.Max(1, intRight - Left), Math.Max(1, intBottom - Top))
            End If
        End Sub

        Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
            If mblnInit AndAlso (specified And BoundsSpecified.Size) <> 0 Then mblnSized = True
            MyBase.SetBoundsCore(x, y, width, height, specified)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim rc As Rectangle = ClientRectangle

            MyBase.OnPaint(e)
            DrawBand(e.Graphics, rc, BackColor, mintFrameOuterThickness, ButtonBorderStyle.Outset)
            DrawBand(e.Graphics, rc, mFrameColor, mintFrameThickness, ButtonBorderStyle.Solid)
            DrawBand(e.Graphics, rc, BackColor, mintFrameInnerThickness, ButtonBorderStyle.Inset)
            If mImage Is Nothing OrElse rc.Width <= 0 OrElse rc.Height <= 0 Then Exit Sub

            e.Graphics.SetClip(rc, Drawing2D.CombineMode.Intersect)
            If mintPaintSizeMode = 0 Then
                e.Graphics.DrawImage(mImage, rc.X, rc.Y, mImage.Width, mImage.Height)
            Else
                Dim dblScale As Double = Math.Min(rc.Width / mImage.Width, rc.Height / mImage.Height)
                Dim intW As Integer = CInt(mImage.Width * dblScale)
                Dim intH As Integer = CInt(mImage.Height * dblScale)
                e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                e.Graphics.DrawImage(mImage, rc.X + (rc.Width - intW) \ 2, rc.Y + (rc.Height - intH) \ 2, intW, intH)
            End If
        End Sub

        ' Paints a band of the given width inside rc and shrinks rc by it.
        Private Shared Sub DrawBand(ByVal g As Graphics, ByRef rc As Rectangle, ByVal color As Color, ByVal width As Integer, ByVal style As ButtonBorderStyle)
            If width <= 0 Then Exit Sub
            ControlPaint.DrawBorder(g, rc, color, width, style, color, width, style, color, width, style, color, width, style)
            rc.Inflate(-width, -width)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then SetImage(Nothing)
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace

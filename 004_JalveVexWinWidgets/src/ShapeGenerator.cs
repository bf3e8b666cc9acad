/*
 * Builds closed GraphicsPath outlines of simple shapes fitted to a given rectangle: rectangles,
 * ellipse, diamond, triangles, arrows, octagon and parallelogram. GenerateShape picks the outline
 * by ShapeKinds. It either adds a built-in figure directly or fills a point array and closes it as
 * a polygon, and the two arrow styles get their points from Arrow and RectArrow. Coordinates are
 * worked out in floating point from the rectangle, so proportions hold at any size.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace JalveVex.Win.Widgets
{
    internal class ShapeGenerator
    {
        /// <summary>
        /// The private constructor keeps the class from being instantiated; callers use
        /// GenerateShape statically.
        /// </summary>
        private ShapeGenerator()
        {
        }

        /// <summary>
        /// Returns the seven corners of an arrow with a narrower shaft and a triangular head
        /// pointing in the given direction, for the four plain arrow kinds. Any other kind gets an
        /// empty array.
        /// </summary>
        private static PointF[] Arrow(Rectangle rectangle, ShapeKinds shape)
        {
            float wi, fa;
            // Converting to RectangleF keeps halves exact, so a width of 45 gives a midpoint
            // offset of 22.5 rather than 22.
            var r = (RectangleF)rectangle;

            switch (shape)
            {
                case ShapeKinds.UpArrow:
                    // wi is how far the shaft is inset from each side (30% of the cross width),
                    // and fa is the head length, half the smaller side. For a 100 by 60 rectangle,
                    // wi = 30 and fa = 30, giving (30,60), (70,60), (70,30), (100,30), (50,0),
                    // (0,30), (30,30) relative to its corner: a 40-wide shaft under a head 30
                    // tall.
                    wi = r.Width*0.3F;
                    fa = Math.Min(r.Height/2.00F, r.Width/2.00F);
                    return
                        new[]
                            {
                                new PointF(r.X + wi, r.Y + r.Height),
                                new PointF(r.X + r.Width - wi, r.Y + r.Height),
                                new PointF(r.X + r.Width - wi, r.Y + fa),
                                new PointF(r.X + r.Width, r.Y + fa),
                                new PointF(r.X + r.Width/2, r.Y),
                                new PointF(r.X, r.Y + fa),
                                new PointF(r.X + wi, r.Y + fa)
                                };
                // Mirror of the up arrow about the horizontal midline, with the shaft at the top
                // and the head's tip on the bottom edge.
                case ShapeKinds.DownArrow:
                    wi = r.Width*0.3F;
                    fa = Math.Min(r.Height/2.00F, r.Width/2.00F);
                    return
                        new[]
                            {
                                new PointF(r.X + wi, r.Y),
                                new PointF(r.X + r.Width - wi, r.Y),
                                new PointF(r.X + r.Width - wi, r.Y + r.Height - fa),
                                new PointF(r.X + r.Width, r.Y + r.Height - fa),
                                new PointF(r.X + r.Width/2, r.Y + r.Height),
                                new PointF(r.X, r.Y + r.Height - fa),
                                new PointF(r.X + wi, r.Y + r.Height - fa)
                                };
                case ShapeKinds.LeftArrow:
                    // Horizontal arrows inset the shaft by 30% of the height instead, since height
                    // is their cross direction.
                    wi = r.Height*0.3F;
                    fa = Math.Min(r.Height/2.00F, r.Width/2.00F);
                    return
                        new[]
                            {
                                new PointF(r.X + r.Width, r.Y + wi),
                                new PointF(r.X + r.Width, r.Y + r.Height - wi),
                                new PointF(r.X + fa, r.Y + r.Height - wi),
                                new PointF(r.X + fa, r.Y + r.Height),
                                new PointF(r.X, r.Y + r.Height/2),
                                new PointF(r.X + fa, r.Y),
                                new PointF(r.X + fa, r.Y + wi)
                                };
                case ShapeKinds.RightArrow:
                    wi = r.Height*0.3F;
                    fa = Math.Min(r.Height/2.00F, r.Width/2.00F);
                    return
                        new[]
                            {
                                new PointF(r.X, r.Y + wi),
                                new PointF(r.X, r.Y + r.Height - wi),
                                new PointF(r.X + r.Width - fa, r.Y + r.Height - wi),
                                new PointF(r.X + r.Width - fa, r.Y + r.Height),
                                new PointF(r.X + r.Width, r.Y + r.Height/2),
                                new PointF(r.X + r.Width - fa, r.Y),
                                new PointF(r.X + r.Width - fa, r.Y + wi)
                                };
            }
            // Reached only for kinds not listed above.
            return new PointF[0];
        }

        /// <summary>
        /// Each call creates a new GraphicsPath and hands it to the caller, who must dispose it.
        /// </summary>
        public static GraphicsPath GenerateShape(
            ShapeKinds shape,
            Rectangle rectangle
            )
        {
            float di;
            float wi, fa;
            PointF[] earth;

            var r = (RectangleF)rectangle;
            var path = new GraphicsPath();

            switch (shape)
            {
                case ShapeKinds.Rectangle:
                    // Built-in figures are already closed, so these cases skip StartFigure and
                    // CloseFigure.
                    path.AddRectangle(rectangle);
                    return path;

                case ShapeKinds.RoundedRectangle:
                    // di is the corner radius, a fifth of the smaller side, and each arc sits in a
                    // 2di square. For 100 by 50, di = 10 and the corners use 20 by 20 boxes. Edges
                    // and arcs run clockwise from the top-left, and each arc starts where the
                    // previous line ends, so the outline is continuous.
                    di = Math.Min(r.Height/5.00F, r.Width/5.00F);
                    path.StartFigure();
                    path.AddLine(r.Left + di, r.Top, r.Right - di, r.Top);
                    path.AddArc(r.Right - 2*di, r.Top, 2*di, 2*di, -90.00F, 90.00F);
                    path.AddLine(r.Right, r.Top + di, r.Right, r.Bottom - di);
                    path.AddArc(r.Right - 2*di, r.Bottom - 2*di, 2*di, 2*di, 0.00F, 90.00F);
                    path.AddLine(r.Right - di, r.Bottom, r.Left + di, r.Bottom);
                    path.AddArc(r.Left, r.Bottom - 2*di, 2*di, 2*di, 90.00F, 90.00F);
                    path.AddLine(r.Left, r.Bottom - di, r.Left, r.Top + di);
                    path.AddArc(r.Left, r.Top, 2*di, 2*di, 180.00F, 90.00F);
                    path.CloseFigure();
                    return path;

                case ShapeKinds.Ellipse:
                    path.AddEllipse(rectangle);
                    return path;

                case ShapeKinds.Diamond:
                    path.StartFigure();
                    // The diamond's corners are the midpoints of the four sides. CloseFigure adds
                    // the last edge back to the top point, so the start is not repeated.
                    earth =
                        new[]
                            {
                                new PointF(r.X + r.Width/2, r.Y),
                                new PointF(r.X, r.Y + r.Height/2),
                                new PointF(r.X + r.Width/2, r.Y + r.Height),
                                new PointF(r.X + r.Width, r.Y + r.Height/2)
                                };
                    path.AddLines(earth);
                    path.CloseFigure();
                    return path;

                case ShapeKinds.UpArrow:
                    path.StartFigure();
                    // The four arrow cases differ only in the kind passed on, which selects the
                    // point set inside Arrow.
                    path.AddLines(Arrow(rectangle, shape));
                    path.CloseFigure();
                    return path;

                case ShapeKinds.DownArrow:
                    path.StartFigure();
                    path.AddLines(Arrow(rectangle, shape));
                    path.CloseFigure();
                    return path;

                case ShapeKinds.LeftArrow:
                    path.StartFigure();
                    path.AddLines(Arrow(rectangle, shape));
                    path.CloseFigure();
                    return path;

                case ShapeKinds.RightArrow:
                    path.StartFigure();
                    path.AddLines(Arrow(rectangle, shape));
                    path.CloseFigure();
                    return path;

                case ShapeKinds.UpRectArrow:
                    path.StartFigure();
                    // RectArrow returns null for a kind it does not handle, so these cases pass
                    // only the four kinds it covers.
                    path.AddLines(RectArrow(rectangle, shape));
                    path.CloseFigure();
                    return path;

                case ShapeKinds.DownRectArrow:
                    path.StartFigure();
                    path.AddLines(RectArrow(rectangle, shape));
                    path.CloseFigure();
                    return path;

                case ShapeKinds.LeftRectArrow:
                    path.StartFigure();
                    path.AddLines(RectArrow(rectangle, shape));
                    path.CloseFigure();
                    return path;

                case ShapeKinds.RightRectArrow:
                    path.StartFigure();
                    path.AddLines(RectArrow(rectangle, shape));
                    path.CloseFigure();
                    return path;

                case ShapeKinds.UpTriangle:
                    path.StartFigure();
                    // Triangles use the two corners of one side as the base and the midpoint of
                    // the opposite side as the apex.
                    earth =
                        new[]
                            {
                                new PointF(r.X, r.Y + r.Height),
                                new PointF(r.X + r.Width, r.Y + r.Height),
                                new PointF(r.X + r.Width/2, r.Y)
                                };
                    path.AddLines(earth);
                    path.CloseFigure();
                    return path;

                case ShapeKinds.DownTriangle:
                    path.StartFigure();
                    earth =
                        new[]
                            {
                                new PointF(r.X, r.Y),
                                new PointF(r.X + r.Width, r.Y),
                                new PointF(r.X + r.Width/2, r.Y + r.Height)
                                };
                    path.AddLines(earth);
                    path.CloseFigure();
                    return path;

                case ShapeKinds.LeftTriangle:
                    path.StartFigure();
                    earth =
                        new[]
                            {
                                new PointF(r.X + r.Width, r.Y),
                                new PointF(r.X + r.Width, r.Y + r.Height),
                                new PointF(r.X, r.Y + r.Height/2)
                                };
                    path.AddLines(earth);
                    path.CloseFigure();
                    return path;

                case ShapeKinds.RightTriangle:
                    path.StartFigure();
                    earth =
                        new[]
                            {
                                new PointF(r.X, r.Y),
                                new PointF(r.X, r.Y + r.Height),
                                new PointF(r.X + r.Width, r.Y + r.Height/2)
                                };
                    path.AddLines(earth);
                    path.CloseFigure();
                    return path;

                case ShapeKinds.Octagon:
                    // Corners are cut at 30% and 70% along each side, measured separately on width
                    // and height, so a non-square rectangle gives unequal sides. For 100 by 50,
                    // the top edge runs from x 30 to 70 and the right edge from y 15 to 35.
                    wi = 0.3F; fa = 1.00F - wi;
                    path.StartFigure();
                    earth =
                        new[]
                            {
                                new PointF(r.X + r.Width*wi, r.Y),
                                new PointF(r.X + r.Width*fa, r.Y),
                                new PointF(r.X + r.Width, r.Y + r.Height*wi),
                                new PointF(r.X + r.Width, r.Y + r.Height*fa),
                                new PointF(r.X + r.Width*fa, r.Y + r.Height),
                                new PointF(r.X + r.Width*wi, r.Y + r.Height),
                                new PointF(r.X, r.Y + r.Height*fa),
                                new PointF(r.X, r.Y + r.Height*wi)
                                };
                    path.AddLines(earth);
                    path.CloseFigure();
                    return path;

                case ShapeKinds.Parallelogram:
                    // di is the slant offset, a third of the smaller side. For 90 by 60, di = 20
                    // and the points are (20,0), (90,0), (70,60), (0,60) relative to the corner.
                    di = Math.Min(r.Height/3.00F, r.Width/3.00F);
                    path.StartFigure();
                    earth =
                        new[]
                            {
                                new PointF(r.Left + di, r.Top),
                                new PointF(r.Right, r.Top),
                                new PointF(r.Right - di, r.Bottom),
                                new PointF(r.Left, r.Bottom),
                                };
                    path.AddLines(earth);
                    path.CloseFigure();
                    return path;
            }

            // Kinds without a case fall through to here and return the path empty.
            return path;
        }

        /// <summary>
        /// Returns the five corners of an arrow whose body spans the full rectangle width (height
        /// for the horizontal ones) and ends in a triangular head, for the four rect-arrow kinds.
        /// Other kinds get null.
        /// </summary>
        private static PointF[] RectArrow(Rectangle rectangle, ShapeKinds shape)
        {
            float fa;
            var r = (RectangleF)rectangle;

            switch (shape)
            {
                case ShapeKinds.UpRectArrow:
                    // fa is the head length, half the smaller side. For a 40 by 100 up arrow, fa =
                    // 20, so the body runs from y 100 up to 20 and the head meets at (20,0).
                    fa = Math.Min(r.Height/2.00F, r.Width/2.00F);
                    return
                        new[]
                            {
                                new PointF(r.X, r.Y + r.Height),
                                new PointF(r.X + r.Width, r.Y + r.Height),
                                new PointF(r.X + r.Width, r.Y + fa),
                                new PointF(r.X + r.Width/2, r.Y),
                                new PointF(r.X, r.Y + fa)
                                };

                case ShapeKinds.DownRectArrow:
                    // Same points as the up version flipped vertically, with the head's tip on the
                    // bottom edge.
                    fa = Math.Min(r.Height/2.00F, r.Width/2.00F);
                    return
                        new[]
                            {
                                new PointF(r.X, r.Y),
                                new PointF(r.X + r.Width, r.Y),
                                new PointF(r.X + r.Width, r.Y + r.Height - fa),
                                new PointF(r.X + r.Width/2, r.Y + r.Height),
                                new PointF(r.X, r.Y + r.Height - fa)
                                };

                case ShapeKinds.LeftRectArrow:
                    // Horizontal versions swap the axes: the head takes fa along the width and its
                    // tip sits at mid-height.
                    fa = Math.Min(r.Height/2.00F, r.Width/2.00F);
                    return
                        new[]
                            {
                                new PointF(r.X + r.Width, r.Y),
                                new PointF(r.X + r.Width, r.Y + r.Height),
                                new PointF(r.X + fa, r.Y + r.Height),
                                new PointF(r.X, r.Y + r.Height/2),
                                new PointF(r.X + fa, r.Y)
                                };

                case ShapeKinds.RightRectArrow:
                    fa = Math.Min(r.Height/2.00F, r.Width/2.00F);
                    return
                        new[]
                            {
                                new PointF(r.X, r.Y),
                                new PointF(r.X, r.Y + r.Height),
                                new PointF(r.X + r.Width - fa, r.Y + r.Height),
                                new PointF(r.X + r.Width, r.Y + r.Height/2),
                                new PointF(r.X + r.Width - fa, r.Y)
                                };
            }
            return null;
        }
    }
}

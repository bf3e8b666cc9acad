/*
 * Draws an integer Value between Minimum and Maximum in three ways: as a vertical thermometer, as
 * a round dial with a pointer, and as a scale that scrolls past a fixed line. Each class overrides
 * Draw, calls base.Draw, then paints inside WorkRectangle using the inherited Value, Minimum,
 * Maximum, Font, ForeColor and FormatValue. Every appearance setter stores the new value and calls
 * Invalidate only when it differs, so the change shows on the next paint. Dial also turns a point
 * back into a value through PointToValue, using the same angle convention it uses to draw.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace JalveVex.Win.Widgets {
  /// <summary>
  /// Control that presents relative value as thermometer.
  /// </summary>
  [ToolboxBitmap(typeof(Thermometer))]
  [DefaultProperty("Value")]
  public class Thermometer:ValuePresenter {
    #region Fields
    /// <summary>
    /// Tick values that are multiples of this get 7-pixel marks instead of 3-pixel ones; zero makes
    /// the modulo in Draw throw DivideByZeroException.
    /// </summary>
    private int largeTickFrequency=10;
    /// <summary>
    /// Labels appear only at tick values that are multiples of this, so a label needs a value that
    /// is also reached by stepping SmallTickFrequency from Minimum.
    /// </summary>
    private int numberFrequency=20;
    private Color pointerColor=Color.Red;
    private const int r1=1;
    private const int r2=5;
    private bool showNumbers=true;
    /// <summary>
    /// Step of the tick loop in Draw, starting at Minimum; a zero or negative step never lets the
    /// loop pass Maximum.
    /// </summary>
    private int smallTickFrequency=2;
    #endregion
    /// <summary>
    /// Draws control
    /// </summary>
    /// <param name="g"></param>
    /// <param name="r"></param>
    protected override void Draw(Graphics g,Rectangle r) {
      // WorkRectangle is the area that all coordinates below are measured from.
      Rectangle wr=WorkRectangle;
      base.Draw(g,r);
      Pen p=new Pen(ForeColor);
      Brush b=new SolidBrush(pointerColor);
      Brush fb=new SolidBrush(ForeColor);
      // t is the top of the tube just under its rounded cap, z its bottom just above the bulb, and
      // v the tube's horizontal center, leaving room at the right for the rotated caption; with
      // wr.Y=0 and wr.Bottom=184, t=7 and z=161.
      int t=wr.Y+3+3+1;
      int z=wr.Bottom-3-14-6;
      int v=wr.Right-14-5-4-Font.Height;

      // Center of the bulb, 10 pixels below the tube bottom.
      int y=z+3+5+2;

      // Fraction of the range the value covers; with Minimum 0, Maximum 100, Value 25 and z-t=154,
      // this is 0.25 and sliderPosition is 38.
      float normalValue=(float)(Value-Minimum)/(float)(Maximum-Minimum);
      int sliderPosition=(int)(normalValue*(z-t));
      base.Draw(g,r);
      // The upper half of an 8x8 circle closes the top of the tube, whose walls are the two lines
      // at v-4 and v+4.
      g.DrawArc(p,new Rectangle(v-1-3,t-3-1,8,8),180,180);
      g.DrawLine(p,v-1-3,t+0,v-1-3,z+3);
      g.DrawLine(p,v+1+3,t+0,v+1+3,z+3);
      g.FillEllipse(b,new Rectangle(v-5,y-5,10,10));
      // The column starts sliderPosition above z and runs 8 pixels past z, so it joins the bulb,
      // whose fill starts at z+5.
      g.FillRectangle(b,new Rectangle(v-1,z-sliderPosition,3,sliderPosition+8));
      // Starting at -60 and sweeping 300 degrees leaves a 60-degree gap at the top of the bulb's
      // outline, where the tube walls enter.
      g.DrawArc(p,new Rectangle(v-5-3,y-5-3,16,16),-60,300);
      for(int i=Minimum;i<=Maximum;i+=smallTickFrequency) {
        normalValue=(float)(i-Minimum)/(float)(Maximum-Minimum);
        // Maps the tick value onto the same scale as the column, so Minimum lands at z and Maximum
        // at t.
        int cp=z-(int)(normalValue*(z-t));
        int tw=3;
        if(i%largeTickFrequency==0) {
          tw=7;

        }
        if(showNumbers && i%numberFrequency==0) {
          // Labels are right-aligned 14 pixels left of the tube center and vertically centered on
          // the tick.
          float x=v-2-12;
          float y1=cp+2;
          string snum=FormatValue(i);
          SizeF s=g.MeasureString(snum,Font);
          x-=s.Width;
          y1-=s.Height/2f;
          g.DrawString(snum,Font,fb,new Point((int)x,(int)y1));
        }
        // Ticks are mirrored on both sides of the tube, growing outward from v-7 and v+7.
        g.DrawLine(p,v-2-5,cp,v-2-5-tw,cp);
        g.DrawLine(p,v+2+5,cp,v+2+5+tw,cp);
      }
      if(Text!="") {
        float x=v+2+12;
        // textY is half the work height and ignores wr.Top, so the caption is centered on the work
        // height rather than on wr.
        float textY=(wr.Bottom-wr.Top)/2;

        SizeF s=g.MeasureString(Text,Font);
        // Width and height swap after the -90 degree rotation, so the measured height shifts the
        // text sideways and half the width centers it vertically.
        x+=s.Height/2f;
        textY+=s.Width/2f;
        GraphicsContainer c=g.BeginContainer();
        g.RotateTransform(-90);
        // In the rotated space, (-textY, x) lands at device point (x, textY), and the text reads
        // upward from there.
        g.DrawString(Text,Font,fb,new Point(-(int)textY,(int)x));
        g.EndContainer(c);
      }
      g.Flush();
    }

    /// <summary>
    /// Handles Test Change event
    /// </summary>
    /// <param name="e"></param>
    protected override void OnTextChanged(EventArgs e) {
      // The caption is drawn in Draw, so a text change needs a repaint.
      Invalidate();
      base.OnTextChanged(e);
    }

    #region Properties
    /// <summary>
    /// Gets default size for the control
    /// </summary>
    protected override Size DefaultSize {
      get {
        return new Size(80,184);
      }
    }

    /// <summary>
    /// Gets or sets frequency of large ticks that measure scale.
    /// </summary>
    [Description("Define frequency of large ticks")]
    [DefaultValue(10)]
    [Category("Appearance")]
    public int LargeTickFrequency {
      get { return largeTickFrequency; }
      set {
        if(largeTickFrequency!=value) {
          largeTickFrequency=value;
          Invalidate();
        }
      }
    }

    /// <summary>
    /// Gets or sets frequency of numbers that measure scale.
    /// </summary>
    [Category("Appearance")]
    [Description("Define frequency of numbers")]
    [DefaultValue(20)]
    public int NumberFrequency {
      get { return numberFrequency; }
      set {
        if(numberFrequency!=value) {
          numberFrequency=value;
          Invalidate();
        }
      }
    }

    /// <summary>
    /// Gets or sets color of the  pointer
    /// </summary>
    [Description("Color of the  pointer")]
    [DefaultValue(typeof(Color),"Red")]
    [Category("Appearance")]
    public Color PointerColor {
      get { return pointerColor; }
      set {
        if(pointerColor!=value) {
          pointerColor=value;
          Invalidate();
        }
      }
    }

    /// <summary>
    /// Gets or sets whether control shows numbers on the scale.
    /// </summary>
    [Category("Appearance")]
    [Description("Indicate if the control paints scale numbers")]
    [DefaultValue(true)]
    public bool ShowNumbers {
      get { return showNumbers; }
      set {
        if(showNumbers!=value) {
          showNumbers=value;
          Invalidate();
        }
      }
    }
    /// <summary>
    /// Gets or sets frequency of small scale steps.
    /// </summary>
    [Description("Define frequency of small ticks")]
    [Category("Appearance")]
    [DefaultValue(2)]
    public int SmallTickFrequency {
      get { return smallTickFrequency; }
      set {
        if(smallTickFrequency!=value) {
          smallTickFrequency=value;
          Invalidate();
        }
      }
    }
    #endregion
  }


  /// <summary>
  /// Dial control presents value in relative units as position of pointer
  /// on circular or rounded scale like gauge on instrument panel.
  /// </summary>
  [ToolboxBitmap(typeof(Dial))]
  [DefaultProperty("Value")]
  [DefaultEvent("ValueChanged")]
  public class Dial:ValuePresenter {
    #region Fields
    /// <summary>
    /// The center color of both gradients; the dial rim darkens to a quarter of it and the pointer
    /// disk to half.
    /// </summary>
    private Color dialColor=Color.White;
    /// <summary>
    /// Radius of the outer disk; ticks begin 2 pixels outside it.
    /// </summary>
    private int dialRadius=30;
    private int largeTickFrequency=10;
    private Color pointerColor=Color.Red;
    /// <summary>
    /// Radius of pointer.
    /// </summary>
    private int pointerRadius=20;
    /// <summary>
    /// Indication of number painting.
    /// </summary>
    private bool showNumbers=true;
    /// <summary>
    /// Indication of minor and major ticks are painting on dial.
    /// </summary>
    private bool showTicks=true;
    private int smallTickFrequency=2;
    /// <summary>
    /// Sweep in degrees from Minimum to Maximum, centered on straight up: with 270, Minimum sits at
    /// lower left, the middle value points straight up and Maximum sits at lower right.
    /// </summary>
    private int totalAngle=270;
    #endregion
    #region Constructor
    /// <summary>
    /// Initializes instance of Dial control
    /// </summary>
    public Dial() {
      // Lets the control take focus.
      SetStyle(ControlStyles.Selectable,true);
    }
    #endregion
    #region Methods
    /// <summary>
    /// Draws dail and pointer.
    /// </summary>
    /// <param name="g"></param>
    /// <param name="r"></param>
    protected override void Draw(Graphics g,Rectangle r) {
      base.Draw(g,r);
      Pen p=new Pen(ForeColor);
      Brush b=new SolidBrush(ForeColor);
      Point c=Center;
      // Same fraction as the pointer uses; Maximum equal to Minimum divides by zero.
      float val=(float)(Value-Minimum)/(float)(Maximum-Minimum);

      float angle=val*totalAngle;
      DrawDial(g,c,angle);
      // Small ticks run from dialRadius+2 to +5 and large ticks to +10, which is 32, 35 and 40
      // with the default radius.
      int r1=dialRadius+2;
      int r2=r1+3;
      int r3=r2+5;

      if(showTicks) {
        for(int i=Minimum;i<=Maximum;i+=smallTickFrequency) {
          val=(float)(i-Minimum)/(float)(Maximum-Minimum);
          float a=val*totalAngle;
          // a2 is measured from straight up, and positive values go left, because x subtracts the
          // sine; for example a=0 with totalAngle 270 gives a2=135, at the lower left.
          float a2=totalAngle/2f-a;
          double x1=c.X-Math.Sin(a2/180f*Math.PI)*r1;
          double y1=c.Y-Math.Cos(a2/180f*Math.PI)*r1;
          double tickEnd=r2;
          if(i%largeTickFrequency==0) {
            tickEnd=r3;
            if(showNumbers) {
              // Labels sit one font height beyond the end of a large tick and are centered on that
              // point.
              int nr=r3+Font.Height;
              double xn=c.X-Math.Sin(a2/180f*Math.PI)*nr;
              double yn=c.Y-Math.Cos(a2/180f*Math.PI)*nr;
              string snum=FormatValue(i);
              SizeF s=g.MeasureString(snum,Font);
              xn-=s.Width/2f;
              yn-=s.Height/2f;
              g.DrawString(snum,Font,b,new Point((int)xn,(int)yn));
            }
          }
          double x2=c.X-Math.Sin(a2/180f*Math.PI)*tickEnd;
          double y2=c.Y-Math.Cos(a2/180f*Math.PI)*tickEnd;
          g.DrawLine(p,(int)x1,(int)y1,(int)x2,(int)y2);
        }
      }
      // The caption is centered horizontally below the tick ring.
      g.DrawString(Text,Font,b,new Point(c.X-(int)(g.MeasureString(Text,Font).Width/2f),c.Y+r3+Font.Height/2));

    }

    /// <summary>
    /// Draws dial with pointer.
    /// </summary>
    /// <param name="g"></param>
    /// <param name="p"></param>
    /// <param name="angle"></param>
    private void DrawDial(Graphics g,Point p,float angle) {
      // r bounds the pointer disk and r1 the dial disk, both centered on p.
      Rectangle r=new Rectangle(p.X-pointerRadius,p.Y-pointerRadius,pointerRadius*2,pointerRadius*2);
      Rectangle r1=new Rectangle(p.X-dialRadius,p.Y-dialRadius,dialRadius*2,dialRadius*2);

      // The dial's gradient is centered up and to the left of the disk, and the pointer's is
      // centered down and to the right, so the two disks are shaded in opposite directions; with
      // radius 30 the offset is 18 and the gradient radius 55.5, just larger than the 25.5+30
      // needed to cover the whole disk.
      float x=p.X-dialRadius*0.6f;
      float y=p.Y-dialRadius*0.6f;
      float r2=dialRadius*1.85f;
      GraphicsPath path=new GraphicsPath();
      path.AddEllipse(x-r2,y-r2,r2*2,r2*2);


      PathGradientBrush pgbDial=new PathGradientBrush(path);
      pgbDial.CenterColor=dialColor;
      pgbDial.SurroundColors=new Color[] { GraphicsUtils.ScaleColor(dialColor,0.25f) };

      x=p.X+pointerRadius*0.6f;
      y=p.Y+pointerRadius*0.6f;
      r2=pointerRadius*1.85f;

      path=new GraphicsPath();
      path.AddEllipse(x-r2,y-r2,r2*2,r2*2);
      PathGradientBrush pgbPointer=new PathGradientBrush(path);
      pgbPointer.CenterColor=dialColor;
      pgbPointer.SurroundColors=new Color[] { GraphicsUtils.ScaleColor(DialColor,0.5f) };

      // The container limits antialiasing to this method's drawing.
      GraphicsContainer c=g.BeginContainer();
      g.SmoothingMode=SmoothingMode.AntiAlias;

      g.FillEllipse(pgbDial,r1);
      g.FillEllipse(pgbPointer,r);

      // The same angle formula as the ticks in Draw, so the pointer lines up with the tick for
      // Value.
      float a=totalAngle/2f-angle;
      double x1=p.X-Math.Sin(a/180f*Math.PI)*pointerRadius;
      double y1=p.Y-Math.Cos(a/180f*Math.PI)*pointerRadius;

      PointF p1=new PointF((float)x1,(float)y1);
      g.DrawLine(new Pen(pointerColor,2f),p,p1);
      // Nine gray spokes 40 degrees apart run from the pointer disk edge to the dial edge, and
      // they turn with the pointer because each one is offset by a.
      int num=9;

      for(int i=0;i<num;i++) {
        float sector=(360f/num)*i+a;

        x1=p.X-Math.Sin(sector/180f*Math.PI)*pointerRadius;
        y1=p.Y-Math.Cos(sector/180f*Math.PI)*pointerRadius;
        PointF p2=new PointF((float)x1,(float)y1);
        x1=p.X-Math.Sin(sector/180f*Math.PI)*dialRadius;
        y1=p.Y-Math.Cos(sector/180f*Math.PI)*dialRadius;
        PointF p3=new PointF((float)x1,(float)y1);
        g.DrawLine(Pens.Gray,p2,p3);
      }
      g.EndContainer(c);
    }

    /// <summary>
    /// Handled change of Text property
    /// </summary>
    /// <param name="e"></param>
    protected override void OnTextChanged(EventArgs e) {
      Invalidate();
      base.OnTextChanged(e);
    }

    /// <summary>
    /// Finds the angle of p from straight up, positive to the left, using the convention Draw uses;
    /// a point directly right of center gives a=-90, a1=225 and x=0.833 with TotalAngle 270, so
    /// with a range of 0 to 100 the result is 83.
    /// </summary>
    protected override int PointToValue(Point p) {
      double a;
      Point c=Center;
      float r2=c.X-p.X;
      float ry=c.Y-p.Y;
      if(ry==0) {
        a=r2>0?90:-90;
      } else {
        double at=Math.Atan((double)(r2/ry))*180d/Math.PI;
        if(ry>0) {
          a=at;
        } else {
          // Below center the arctangent is moved by 180 degrees into the range -180 to 180, so the
          // dead zone at the bottom splits at the center line: the left side returns Minimum and
          // the right side returns Maximum.
          a=r2>0?at+180:at-180;
        }
      }
      // totalAngle/2 is integer division, so an odd TotalAngle sits half a degree away from the
      // drawn scale.
      double a1=totalAngle/2-a;
      double x=a1/totalAngle;

      if(x<=0) {
        return Minimum;
      } else if(x>=1) {
        return Maximum;
      } else {
        return Minimum+(int)((Maximum-Minimum)*x);
      }

    }
    #endregion
    #region Properties

    /// <summary>
    /// Gets center point of control
    /// </summary>
    private Point Center {
      // Midpoint of WorkRectangle; both drawing and PointToValue measure angles from it.
      get {
        Rectangle r=WorkRectangle;
        return new Point((r.Left+r.Right)/2,(r.Top+r.Bottom)/2);
      }
    }

    /// <summary>
    /// Gets default size of control
    /// </summary>
    protected override Size DefaultSize {
      get {
        return new Size(128,128);
      }
    }

    /// <summary>
    /// Gets or sets color of dial
    /// </summary>
    [Category("Appearance")]
    [DefaultValue(typeof(Color),"White")]
    [Description("Color of the dial")]
    public Color DialColor {
      get { return dialColor; }
      set {
        if(dialColor!=value) {
          dialColor=value;
          Invalidate();
        }
      }
    }

    /// <summary>
    /// Gets or sets radius of dial
    /// </summary>
    [Category("Appearance")]
    [DefaultValue(30)]
    [Description("Radius of dal")]
    public int DialRadius {
      get { return dialRadius; }
      set {
        if(dialRadius!=value) {
          dialRadius=value;
          Invalidate();
        }
      }
    }


    protected override bool Editable {
      get {
        return true;
      }
    }

    /// <summary>
    /// Gets or sets number of ticks between major ticks
    /// </summary>
    [Category("Appearance")]
    [Description("Define frequency of large ticks")]
    [DefaultValue(10)]
    public int LargeTickFrequency {
      get { return largeTickFrequency; }
      set {
        if(largeTickFrequency!=value) {
          largeTickFrequency=value;
          Invalidate();
        }
      }
    }

    /// <summary>
    /// Gets or sets color of the pointer
    /// </summary>
    [Description("Color of the pointer")]
    [Category("Appearance")]
    [DefaultValue(typeof(Color),"Red")]
    public Color PointerColor {
      get { return pointerColor; }
      set {
        if(pointerColor!=value) {
          pointerColor=value;
          Invalidate();
        }
      }
    }

    /// <summary>
    /// Gets or sets radius of pointer
    /// </summary>
    [Description("Radius of slider")]
    [Category("Appearance")]
    [DefaultValue(20)]
    public int PointerRadius {
      get { return pointerRadius; }
      set {
        if(pointerRadius!=value) {
          pointerRadius=value;
          Invalidate();
        }
      }
    }

    [Description("Indicate if the control paints dial numbers")]
    [DefaultValue(true)]
    [Category("Appearance")]
    public bool ShowNumbers {
      get { return showNumbers; }
      set {
        if(showNumbers!=value) {
          showNumbers=value;
          Invalidate();
        }

      }
    }

    ///<summary>
    ///Gets or sets indication of ticks paining on the dial
    ///</summary>
    [Category("Appearance")]
    [DefaultValue(true)]
    [Description("Indicate if the control paints dial ticks")]
    public bool ShowTicks {
      get { return showTicks; }
      set {
        if(showTicks!=value) {
          showTicks=value;
          Invalidate();
        }

      }
    }


    [DefaultValue(2)]
    [Description("Define frequency of small ticks")]
    [Category("Appearance")]
    public int SmallTickFrequency {
      get { return smallTickFrequency; }
      set {
        if(smallTickFrequency!=value) {
          smallTickFrequency=value;
          Invalidate();
        }
      }
    }

    [DefaultValue(270)]
    [Description("Angle behind minimum and maximum positions")]
    [Category("Appearance")]

    public int TotalAngle {
      get { return totalAngle; }
      set {
        if(totalAngle!=value) {
          totalAngle=value;
          Invalidate();
        }
      }
    }
    #endregion
  }

  /// <summary>
  /// Sliding scale control represents relative value as pointing at 
  /// element of vitually movable infinite scale.
  /// </summary>
  [ToolboxBitmap(typeof(SlidingGauge))]
  public class SlidingGauge:ValuePresenter {
    #region Fields
    /// <summary>
    /// Value distance between labelled main ticks, which are drawn scaleFactor (20) pixels apart.
    /// </summary>
    private int mainInterval=10;
    private Color pointerColor=Color.Red;
    private bool showGradient=false;
    /// <summary>
    /// Number of minor intervals between main ticks; 10 gives nine minor marks 2 pixels apart.
    /// </summary>
    private int subDivisions=10;
    #endregion
    #region Methods
    /// <summary>
    /// Draws control
    /// </summary>
    /// <param name="g"></param>
    /// <param name="r"></param>
    protected override void Draw(Graphics g,Rectangle r) {
      base.Draw(g,r);
      DrawGauge(g);
    }

    private void DrawGauge(Graphics g) {
      Rectangle wr=WorkRectangle;
      // The container and clip keep the scrolling ticks and labels inside WorkRectangle and undo
      // the clip at the end.
      GraphicsContainer c=g.BeginContainer();
      g.IntersectClip(wr);
      // The fill is black at the top and bottom edges and BackColor at the middle, where the
      // pointer line is.
      if(showGradient) {
        Rectangle r=new Rectangle(wr.X,wr.Y,wr.Width,wr.Height/2);
        using(Brush bg=new LinearGradientBrush(r,Color.Black,BackColor,LinearGradientMode.Vertical)) {
          g.FillRectangle(bg,r);
          bg.Dispose();
        }
        r=new Rectangle(wr.X,wr.Y+wr.Height/2,wr.Width,wr.Height/2);
        using(Brush bg=new LinearGradientBrush(r,BackColor,Color.Black,LinearGradientMode.Vertical)) {
          g.FillRectangle(bg,r);
          bg.Dispose();
        }
      }
      int center=wr.Y+wr.Height/2;
      const int scaleFactor=20;
      // One tick per 20 pixels plus one, rounded up to an even count so equal numbers of ticks lie
      // above and below the center.
      int ticks=wr.Height/scaleFactor+1;
      if(ticks%2!=0) ticks++;
      // Integer division rounds toward zero; with Value 47, mainInterval 10 and height 100, ticks
      // is 6, mainValue 40 and the loop covers 10 to 70.
      int mainOff=Value/mainInterval;
      int mainValue=mainOff*mainInterval;
      int value0=mainValue-mainInterval*(ticks/2);
      int value1=value0+mainInterval*ticks;
      Pen p=new Pen(ForeColor);
      Brush fb=new SolidBrush(ForeColor);
      for(int i=value0;i<=value1;i+=mainInterval) {
        // Higher values sit above the center: tick 40 with Value 47 lands 14 pixels below the
        // center line.
        int py=center+(int)((double)(Value-i)/mainInterval*scaleFactor);
        g.DrawLine(p,wr.Left+6,py,wr.Left+12,py);
        g.DrawLine(p,wr.Right-6,py,wr.Right-12,py);
        for(int j=1;j<subDivisions;j++) {
          // Minor marks fill the space above each main tick toward the next higher value; float
          // division keeps the 2-pixel spacing from truncating early.
          int pys=py-(int)((float)scaleFactor/subDivisions*j);
          g.DrawLine(p,wr.Left+9,pys,wr.Left+12,pys);
          g.DrawLine(p,wr.Right-9,pys,wr.Right-12,pys);
        }
        float x=wr.X+wr.Width/2;
        float y=py;
        string snum=FormatValue(i);
        SizeF s=g.MeasureString(snum,Font);
        x-=s.Width/2f;
        y-=s.Height/2f;
        g.DrawString(snum,Font,fb,new Point((int)x,(int)y));
      }
      // The fixed line across the center marks the current Value.
      g.DrawLine(new Pen(pointerColor),wr.Left,center,wr.Right,center);
      g.EndContainer(c);
    }

    /// <summary>
    /// Gets or sets color of pointer
    /// </summary>
    [Category("Appearance")]
    [DefaultValue(typeof(Color),"Red")]
    [Description("Color of the  pointer")]
    public Color PointerColor {
      get { return pointerColor; }
      set {
        if(pointerColor!=value) {
          pointerColor=value;
          Invalidate();
        }
      }
    }

    /// <summary>
    /// Gets or sets whether control should use gradient background.
    /// </summary>
    [Description("Gets or sets whether control should use gradient background")]
    [Category("Appearance")]
    [DefaultValue(false)]
    public bool ShowGradient {
      get {
        return showGradient;
      }
      set {
        if(showGradient!=value) {
          showGradient=value;
          Invalidate();
        }
      }
    }
    #endregion 
  }

}

/*
 * Wraps a Shape as an ArrowRibbonShape with a single adjustment default. Construction keeps the
 * Shape, clears its AvLst, stores Helper.FmlaLiteralValue(37500) in adj, and then calls
 * SetLoadedAvLstValues with the stored Shape. Because that call comes last, it runs with the
 * default already in place. The many double fields are declared without initializers and so start
 * at 0.0.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for ArrowRibbonShape.
    /// </summary>
    internal class ArrowRibbonShape : ShapeObject
    {
        #region ' Variables '
        /// <summary>
        /// None of these fields is set by the constructor, so they keep the C# default of 0.0 until
        /// written elsewhere.
        /// </summary>
        double cd2;
        double cd4;
        double cd8;
        double hd2;
        double hd4;
        double hd8;
       
        double wd2;
        double wd4;
        double wd8;

        double id2;
        double id4;
        double id8;
        double idsd4;

        double iS;
        double it;
        double ir;

        double iu;
        double iv;
        double ix;
        double iy;

        double ir2;
        double iyr;
        double iyt;
        double ix1;
        double iys;
       
        double ixAdj;
        double ixAdj2;
        double hdwd4;
        double a1;
        double a2;
        double a12;
        double xadj;
        double yadj;
        double th;
        double hdhd2;
        double thx;
        double thy;
        double dxg;
        double dyg;
        double gt;
        double bwd4;
        double bwd6;
        double bwd8;
        double bwd16;
        double bwd32;
        double bhd4;
        double bhd6;
        double bhd8;
        double bhd16;

        double rw;
        double rh;
        double rsw;
        double rsh;
        double ungtxsw;
        double ungtysw;
        double ungtxew;
        double ungtyew;

        double stAng;

        double yargtx;
        double yargty;

        double rad;
        double h8;
       
        double maxAdj;

        double endAng;

        /// <summary>
        /// x1 through x18 and y1 through y17 are separate fields, 18 and 17 of them, not arrays, so
        /// code that uses them must name each one.
        /// </summary>
        double x1;
        double x2;
        double x3;
        double x4;
        double x5;
        double x6;
        double x7;
        double x8;
        double x9;
        double x10;
        double x11;
        double x12;
        double x13;
        double x14;
        double x15;
        double x16;
        double x17;
        double x18;
        double y1;
        double y2;
        double y3;
        double y4;
        double y5;
        double y6;
        double y7;
        double y8;
        double y9;
        double y10;
        double y11;
        double y12;
        double y13;
        double y14;
        double y15;
        double y16;
        double y17;
		#endregion 

        #region ' Constructor '
        /// <summary>
        /// Requires a non-null e whose AvLst is non-null; otherwise the Clear call throws
        /// NullReferenceException before any default is set.
        /// </summary>
        public ArrowRibbonShape(Shape e)
        {
            // SetLoadedAvLstValues later receives this field, not e, so this assignment must come
            // before that call.
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj = Helper.FmlaLiteralValue(37500);

            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
		#endregion
	}
}

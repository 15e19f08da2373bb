/*
 * Wraps a Shape with a single adjustment default. The constructor stores the Shape, clears its
 * AvLst, sets adj from Helper.FmlaLiteralValue(37500), and finally passes the stored Shape to
 * SetLoadedAvLstValues, so the default exists before that call. The long list of double fields
 * gets no values here.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for DoubleWaveShape.
    /// </summary>
    internal class DoubleWaveShape : ShapeObject
    {
        #region ' Variables '
        /// <summary>
        /// Each field below is declared without an initializer, so all start at 0.0, and the
        /// constructor leaves them there.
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
        double sqrt2;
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
        double ixin;
        double iyin;
        double ixAdj;
        double ixAdj2;
        double a1;
        double a2;
        double xadj;
        double yadj;
        double thx;
        double thy;
        double dxg;
        double dyg;
        double gt;
        double rw;
        double rh;
        double rsw;
        double rsh;
        double ungtxsw;
        double ungtysw;
        double ungtxew;
        double ungtyew;
        double bwd4;
        double bwd6;
        double bwd8;
        double bwd16;
        double bwd32;
        double bhd4;
        double bhd6;
        double bhd8;
        double bhd16;
        double stAng;
        double srt2;
        double yargtx;
        double yargty;
        double rad;
        double h8;
      
        double maxAdj;
        double endAng;
        double swAng;
        double x1;
        double x2;
        double y1;
        double y2;
        double dx1;
        double dy1;
        double wR;
        double hR;
        double idrw;
        double idrh;
		#endregion 

        #region ' Constructor '
        /// <summary>
        /// A null e, or a Shape whose AvLst is null, makes the Clear call throw
        /// NullReferenceException before adj is set.
        /// </summary>
        public DoubleWaveShape(Shape e)
        {
            // Later steps read the Shape through this field, so it has to be assigned first.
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

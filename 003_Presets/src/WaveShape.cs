/*
 * Wraps a Shape with one adjustment default. The constructor stores the Shape, clears its AvLst,
 * and sets adj from Helper.FmlaLiteralValue(37500). Only after that does it call
 * SetLoadedAvLstValues with the stored Shape, so the call runs with the default already assigned.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for WaveShape.
    /// </summary>
    internal class WaveShape : ShapeObject
    {
        #region ' Variables '
        /// <summary>
        /// Every double below lacks an initializer and is untouched by the constructor, so each
        /// stays 0.0 after construction.
        /// </summary>
        double cd2;
        double cd4;
        double cd8;

        double hd2;
        double hd4;
        double hd8;
        double hd10;
        double sd10;
        double tsd10;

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
		#endregion 

        #region ' Constructor '
        /// <summary>
        /// A null e, or a null AvLst on it, throws NullReferenceException at the Clear call before
        /// adj is set.
        /// </summary>
        public WaveShape(Shape e)
        {
            // Assigned first so that the later steps can reach the Shape through this.shape.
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

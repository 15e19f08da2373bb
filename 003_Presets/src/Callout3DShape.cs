/*
 * Wraps a Shape with one adjustment default plus hf and vf values. The constructor clears the
 * Shape's AvLst, stores Helper.FmlaLiteralValue results for 19098, 105146 and 110557, raises
 * SaveHF and SaveVF, and then calls SetLoadedAvLstValues.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for Callout3DShape.
    /// </summary>
    internal class Callout3DShape : ShapeObject
    {
        #region ' Variables '
        /// <summary>
        /// The constructor assigns none of these doubles, so they stay 0.0 until written elsewhere.
        /// </summary>
        double hd2;
        double cd2;
        double cd4;
        double cd8;
        double d;
        double wd2;
        double ad;

        double adval;
        double aval;
        double wR;
        double x4;
        double w8;
        double y5;
        double x7;
        double x9;
        double x10;
        double dx1;
        double x3;
        double x11;
        double y2;
        double dy1;
        double y3;
        double iy;
        double y4;
        double dy3;
        double iw;
        double x2b;
        double x2;

        #endregion 

        #region ' Constructor '
        public Callout3DShape(Shape e)
        {
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj = Helper.FmlaLiteralValue(19098);
            this.hf = Helper.FmlaLiteralValue(105146);
            // SaveHF is raised right after hf is filled, and SaveVF right after vf, so both flags
            // are true before SetLoadedAvLstValues runs.
            this.SaveHF = true;

            this.vf = Helper.FmlaLiteralValue(110557);
            this.SaveVF = true;


            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}

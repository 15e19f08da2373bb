/*
 * Wraps a Shape with an adjustment default plus hf and vf values. The constructor clears the
 * Shape's AvLst, sets adj, hf and vf from 34601, 102572 and 105210 through
 * Helper.FmlaLiteralValue, raises SaveHF and SaveVF, and then calls SetLoadedAvLstValues.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for OctagonShape.
    /// </summary>
    internal class OctagonShape : ShapeObject
    {
        #region ' Variables '
        double th;
        double ch;
        double d;
        double y0;
        double d2;
        double cd4;
        double cd2;

        double adval;
        double aval;
        double q1;
        double q2;
        double q3;
        /// <summary>
        /// x1 to x13 and y1 to y13 are 13 separate fields each, not arrays.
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
        #endregion 

        #region ' Constructor '
        public OctagonShape(Shape e)
        {
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj = Helper.FmlaLiteralValue(34601);
            this.hf = Helper.FmlaLiteralValue(102572);
            // Each Save flag follows its own value, so by the time SetLoadedAvLstValues runs, both
            // hf and vf are filled and flagged.
            this.SaveHF = true;

            this.vf = Helper.FmlaLiteralValue(105210);
            this.SaveVF = true;

            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);            
        }
        #endregion
    }
}

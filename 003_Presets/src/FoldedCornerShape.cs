/*
 * Wraps a Shape with two adjustment defaults: the constructor clears the Shape's AvLst, sets adj1
 * from Helper.FmlaLiteralValue(16667) and adj2 from Helper.FmlaLiteralValue(0), and then calls
 * SetLoadedAvLstValues.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for FoldedCornerShape.
    /// </summary>
    internal class FoldedCornerShape : ShapeObject
    {
        #region ' Variables '
        
        /// <summary>
        /// The constructor writes none of these doubles, so each keeps the default 0.0.
        /// </summary>
        double wd2;
        double hd2;
        double cd4;
        double cd2;
        double h3;
        double t;
        double a1;
        double a2;
        double r;
        double h0;
        double h1;
        double wR;
        double hR;
        #endregion 

        #region ' Constructor '
        public FoldedCornerShape(Shape e)
        {
            this.shape = e;
            // set actuall values to default
            this.shape.AvLst.Clear();
            // set adjustment values
            this.adj1 = Helper.FmlaLiteralValue(16667);
            // Both adj values are set before SetLoadedAvLstValues is called.
            this.adj2 = Helper.FmlaLiteralValue(0);
            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        #endregion
    }
}

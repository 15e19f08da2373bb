/*
 * Wraps a Shape with two adjustment defaults: after clearing the Shape's AvLst, the constructor
 * sets adj1 from 16667 and adj2 from 0 through Helper.FmlaLiteralValue, and then calls
 * SetLoadedAvLstValues.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for DiagonalStripeShape.
    /// </summary>
    internal class DiagonalStripeShape : ShapeObject
    {
        #region ' Variables '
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
        double dR;

       
        #endregion 

        #region ' Constructor '
        public DiagonalStripeShape(Shape e)
        {
            this.shape = e;
            // set actuall values to default
            this.shape.AvLst.Clear();
            // set adjustment values
            this.adj1 = Helper.FmlaLiteralValue(16667);
            // adj2 is given Helper.FmlaLiteralValue(0) explicitly; like adj1, it is in place
            // before SetLoadedAvLstValues runs.
            this.adj2 = Helper.FmlaLiteralValue(0);
            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        #endregion
    }
}

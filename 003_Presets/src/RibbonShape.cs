/*
 * Wraps a Shape with one adjustment default: the constructor keeps the Shape, empties its AvLst,
 * sets adj from Helper.FmlaLiteralValue(37500), and then hands the kept Shape to
 * SetLoadedAvLstValues.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for RibbonShape.
    /// </summary>
    internal class RibbonShape : ShapeObject
    {
        #region ' Variables '
        
        /// <summary>
        /// The constructor never sets these doubles, so they start at 0.0.
        /// </summary>
        double hd2;
        double hd4;
        double cd2;
        double cd4;
        double hd3;

        double y2;
        double x2;
        double lMarg;
        double y5;
        double y6;
        double dy3;
        double y3;
        double y4;
        double ch;
        double hy1;
        double y7;
        double y8;
        double y9;
        double yAdj;
        double th;
        double w2;
        double dx;
        double h2;
        double ssd8;
        double sstheta;
        double userx;
        double usery;
        double x3;
        double d2;
        double x4;

        #endregion 

        #region ' Constructor '
        /// <summary>
        /// Needs a non-null e with a non-null AvLst; otherwise the Clear call throws
        /// NullReferenceException.
        /// </summary>
        public RibbonShape(Shape e)
        {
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

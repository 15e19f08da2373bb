/*
 * Wraps a Shape with one adjustment default: the constructor clears the Shape's AvLst, sets adj
 * from Helper.FmlaLiteralValue(37500), and calls SetLoadedAvLstValues last, so that call sees the
 * default.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for DecagonShape.
    /// </summary>
    internal class DecagonShape : ShapeObject
    {
        #region ' Variables '
        /// <summary>
        /// These doubles start at 0.0, and the constructor writes none of them.
        /// </summary>
        double hd2;
        double hd4;
        double hd3;
        double hd5;
        double cd4;
        double cd2;

        double w1;
        double x3;
        double x2;
        double ch;
        double y1;
        double y3;
        double dy1;
        double y2;
        double y4;
        double x1;
        double x4;
        double x5;
        double x6;
        double dx1;
        double dx2;
        double dy2;
        
        #endregion 

        #region ' Constructor '
        public DecagonShape(Shape e)
        {
            // Assigned first because the later Clear and SetLoadedAvLstValues calls both go
            // through this.shape.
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

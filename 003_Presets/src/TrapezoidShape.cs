/*
 * Wraps a Shape with two adjustment defaults: after clearing the Shape's AvLst, the constructor
 * sets adj1 from Helper.FmlaLiteralValue(0) and adj2 from Helper.FmlaLiteralValue(16667), and then
 * calls SetLoadedAvLstValues.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for TrapezoidShape.
    /// </summary>
    internal class TrapezoidShape : ShapeObject
    {
        #region ' Variables '
        
        /// <summary>
        /// The constructor sets none of these doubles, so all hold 0.0.
        /// </summary>
        double cd4;
        double cd2;
        double c3d4;
        double ssd6;
        double ssd8;
        double ssd16;
        double ssd32;
        double x1;
        double x2;
        double y1;
        double y2;
        double dx1;
        double dy1;
        #endregion 
        #region ' Constructor '
        /// <summary>
        /// Throws NullReferenceException at Clear if e or its AvLst is null.
        /// </summary>
        public TrapezoidShape(Shape e)
        {
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj1 = Helper.FmlaLiteralValue(0);
            this.adj2 = Helper.FmlaLiteralValue(16667);
      
            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}

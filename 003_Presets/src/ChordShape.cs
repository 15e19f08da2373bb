/*
 * Wraps a Shape with a single adjustment default: the constructor empties the Shape's AvLst,
 * stores Helper.FmlaLiteralValue(100000) in adj, and then calls SetLoadedAvLstValues with the
 * stored Shape.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for ChordShape.
    /// </summary>
    internal class ChordShape : ShapeObject
    {
        #region ' Variables '
        double cd2;
        double cd4;
        double th2;
        double th;
        double z;
        double ix;
        double ah;
        double x1;
        double dx1;
        double idx;
        double dx2;
        double x2;
        
        double ymin;
        double th4;
        double xmax;
        double x3;
        double y1;
        double dy1;
       
        #endregion 

        #region ' Constructor '
        /// <summary>
        /// e must be non-null with a non-null AvLst, or the Clear call throws
        /// NullReferenceException before adj is set.
        /// </summary>
        public ChordShape(Shape e)
        {
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj = Helper.FmlaLiteralValue(100000);

            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}

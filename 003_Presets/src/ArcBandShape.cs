/*
 * Wraps a given Shape for the Presets code: the constructor keeps the Shape, empties its AvLst,
 * stores one default in adj from Helper.FmlaLiteralValue(25000), and then hands the kept Shape to
 * SetLoadedAvLstValues.
 */
using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for ArcBandShape.
    /// </summary>
    internal class ArcBandShape : ShapeObject
    {
        #region ' Variables '
        /// <summary>
        /// The constructor assigns none of these doubles, so each holds 0.0 until other code writes
        /// it.
        /// </summary>
        double cd2;
        double cd4;
        double th2;
        double t2;
        double z;
        double ix;
        double ah;
        double x1;
        double dx1;
        double idx;
        double dx2;
        double x2;
        double idy;
        double ymax;
        double ymin;
        double y6;
        double xmax;
        double x3;
        double y1;
        double dy1;
        double y2;
        double dy2;
        double il;
        double ir;
        double it;
        double y3;
        double dy3;
        double ib;
        double y4;
        double x4;
        double x5;
        double thh;
        double x7;
        double y8;
        double x8;
        double xc1l;
        double x9;
        double yc1t;
        double y9;
        double d1;
        double d2s;
        double adj2s;
        double dx;
        double x10;
        double x11;
        double y11;
     
        #endregion 
        #region ' Constructor '
        /// <summary>
        /// e must not be null: the next statement reads AvLst through this.shape and would throw
        /// NullReferenceException on a null e.
        /// </summary>
        public ArcBandShape(Shape e)
        {
            // Stored first because the steps that follow reach the Shape through this.shape rather
            // than through e.
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj = Helper.FmlaLiteralValue(25000);
         
            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}

using System.Collections;
using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for LightningBoltShape.
    /// </summary>
    internal class LightningBoltShape : ShapeObject
    {
        #region ' Variables '
        
        double sqrt2;
        double c45;
        double cd2;
        double cd4;
        double hd2;
        double hd4;
        double hd8;
        double t;
        double il;
        double ir;
      
        #endregion 

        #region ' Constructor '
        public LightningBoltShape(Shape e)
        {
            // The default adjustment is 12500, the same value ShadowShape uses.
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
            // set adjustment values
            this.adj = Helper.FmlaLiteralValue(12500);

            // set adj-values to Hashtable
            this.SetLoadedAvLstValues(shape);
        }
        
        #endregion
    }
}

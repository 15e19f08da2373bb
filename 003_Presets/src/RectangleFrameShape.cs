using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for RectangleFrameShape.
    /// </summary>
    internal class RectangleFrameShape : ShapeObject
    {
        #region ' Variables '
       
        double wd2;
        double hd2;
        double t1;

       
        #endregion 

        #region ' Constructor '
        public RectangleFrameShape(Shape e)
        {
            // This preset sets no adjustment and never calls SetLoadedAvLstValues, so values
            // stored with the shape are cleared here and not reloaded.
            this.shape = e;
            // set actuall values to default
            this.shape.AvLst.Clear();
        }
        #endregion
    }
}

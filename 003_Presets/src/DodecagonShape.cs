using System.Windows.Forms;
using NorvoZo.Drawing;

namespace Presets
{
    /// <summary>
    /// Summary description for DodecagonShape.
    /// </summary>
    internal class DodecagonShape : ShapeObject
    {
        #region ' Constructor '
        public DodecagonShape(Shape e)
        {
            // This preset has no adjustment and does not reload stored values, so AvLst is left
            // empty.
            this.shape = e;

            // set actuall values to default
            this.shape.AvLst.Clear();
            
        }
        #endregion
    }
}

/*
 * Declares the handler signatures for shape events and view-change events.
 */
using NorvoZo.Drawing;

namespace NorvoZo.Drawing
{
	public delegate void ShapeEventHandler(object sender, ShapeEventArgs e);
	public delegate void ViewChangedEventHandler(object sender, ViewChangedEventArgs e);
}

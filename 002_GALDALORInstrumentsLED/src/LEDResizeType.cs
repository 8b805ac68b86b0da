using System.Drawing.Design;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using System.ComponentModel.Design.Serialization;
using GALDALOR.Instruments.Common;

namespace GALDALOR.Instruments.LED
{
	/// <summary>
	/// The <see cref="LEDResizeType" /> is used to define how an <see cref="LED" /> control will resize when it is placed on a <see cref="System.Windows.Forms.Form" />, or when a the control is resized with a <see cref="System.Windows.Forms.Form" />.
	/// </summary>
	/// <seealso cref="LED.ResizeType" />
	public enum LEDResizeType : int
	{
		/// <summary>
		/// AutoResize preserves the ratio of the size of segments within the LED.  As the segments are resized, the spacing between segments is also modified.
		/// </summary>
		AutoReSize = 0,

		/// <summary>
		/// NoResize means that the size of the Segments always remains the same.  As the <see cref="LED" /> is resized, the spacing between segments is affected, but the size of the Segment will remain the same.
		/// </summary>
		NoReSize = 1
	}
}

/*
 * A design-time drop-down editor for an image-name property. EditValue fills a list with "[none]"
 * plus the name of each image in the edited style's control, preselects the entry matching the
 * current image and returns the name the user picks. The image collection is reached through the
 * edited instance's base control. The property's name decides whether the on or the off shape is
 * read. PaintValue draws a framed thumbnail of the named image in the property grid.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Drawing;
using System.Drawing.Design;
using GALDALOR.Instruments.Common;

namespace GALDALOR.Instruments.LED
{
	public class IconDropDownStyle : UITypeEditor
	{
		IWindowsFormsEditorService edSvc;
		ImageCollection ic;

		public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, Object value)
		{
			if (context != null && context.Instance != null && provider != null)
			{
				edSvc = (IWindowsFormsEditorService)provider.GetService(
					typeof(IWindowsFormsEditorService));

				if (edSvc != null)
				{
					ListBoxEditorCtrl box = new ListBoxEditorCtrl();
					box.edSvc = edSvc;
					box.Items.Add("[none]");

					ic = ((IUsesImages)((IBaseObject)context.Instance).GetBaseControl()).Images;
					foreach (IBaseObject bo in ic)
						box.Items.Add(((ImageObject)bo).Name);

					ImageWrapper iw = null;
					// Only "OnImage" reads the active shape; any other property using this editor
					// reads the inactive shape's image.
					if (context.PropertyDescriptor.Name == "OnImage")
						iw = ((LEDStyle)context.Instance)._activeshape.Image;
					else
						iw = ((LEDStyle)context.Instance)._shape.Image;

					string si;

					// Attempt to match name and image.
					if (iw.Index == "[none]")
						box.SelectedIndex = 0;
					else
					{
						si = iw.Index;
						// Index 0 is "[none]", so image n in the collection is item n+1. If no
						// name matches, "[none]" is selected.
						int idx = 1;
						foreach (ImageObject ifg in ic)
						{
							if (ifg.Name == si)
								break;
							idx++;
						}
						// If the loop runs past the last image without a match, idx equals
						// Items.Count, so the guard falls back to 0.
						box.SelectedIndex = idx < box.Items.Count ? idx : 0;
					}

					edSvc.DropDownControl(box);
					// A result of 0 ("[none]") or -1 (nothing selected) both give "[none]".
					if (box.SelectedIndex <= 0)
						value = "[none]";
					else
						value = box.Items[box.SelectedIndex];
				}
			}
			return value;
		}

		public override UITypeEditorEditStyle GetEditStyle(ITypeDescriptorContext context)
		{
			return UITypeEditorEditStyle.DropDown;
		}

		public override Boolean GetPaintValueSupported(ITypeDescriptorContext context)
		{
			return true;
		}

		public override void PaintValue(PaintValueEventArgs e)
		{
			if (e.Context.Instance == null || ((string)e.Value) == "[none]")
				return;

			ic = ((IUsesImages)((LEDStyle)e.Context.Instance).GetBaseControl()).Images;

			// The image is looked up by name; if that yields null, only the frame is drawn.
			Image img = (Image)ic[(string)e.Value];
			Rectangle r = e.Bounds;
			r.Inflate(-1, -1);
			Pen p = SystemPens.WindowFrame;
			e.Graphics.DrawRectangle(p, r);

			if (img != null)
				e.Graphics.DrawImage(img, e.Bounds);
		}
	}
}

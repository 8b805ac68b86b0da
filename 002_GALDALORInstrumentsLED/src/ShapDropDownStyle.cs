/*
 * Drop-down editor for a Segment's StyleID that lists the style names of the segment's control. It
 * preselects the current style when it is present and returns the name the user picks. Without an
 * editor service or an edited instance, or when nothing ends up selected, it returns the incoming
 * value unchanged. It casts the edited instance to Segment, so it only works for Segment
 * properties.
 */
namespace GALDALOR.Instruments.LED
{
    using GALDALOR.Instruments.Common;
    using System;
    using System.ComponentModel;
    using System.ComponentModel.Design;
    using System.Drawing.Design;
    using System.Windows.Forms;
    using System.Windows.Forms.Design;

    public class ShapDropDownStyle : UITypeEditor
    {
        private IWindowsFormsEditorService edSvc;

        public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, object value)
        {
            // The editor service is fetched on each call and stored in the field so the list
            // control can close the drop-down through it.
            if ((((context != null) && (context.Instance != null)) && (provider != null)) && ((this.edSvc = (IWindowsFormsEditorService) provider.GetService(typeof(IWindowsFormsEditorService))) != null))
            {
                ListBoxEditorCtrl control = new ListBoxEditorCtrl();
                control.edSvc = this.edSvc;
                Segment instance = (Segment) context.Instance;
                LEDStyleCollection styles = ((LED) instance.GetBaseControl()).Styles;
                foreach (LEDStyle style in styles)
                {
                    control.Items.Add(style.GetName());
                }
                string styleID = instance.StyleID;
                // Starts at 0 and counts up to the current style; if it is not found, no item
                // is selected.
                int selected = 0;
                foreach (LEDStyle style in styles)
                {
                    if (style.GetName() == styleID)
                    {
                        break;
                    }
                    selected++;
                }
                // The counter equals the item count only when the current StyleID matches no
                // style; in that case nothing is preselected.
                if (selected < control.Items.Count)
                {
                    control.SelectedIndex = selected;
                }
                // DropDownControl blocks until the drop-down closes, so the selection can be read
                // immediately afterwards.
                this.edSvc.DropDownControl(control);
                if (control.SelectedIndex >= 0)
                {
                    value = control.Items[control.SelectedIndex];
                }
            }
            return value;
        }

        public override UITypeEditorEditStyle GetEditStyle(ITypeDescriptorContext context)
        {
            return UITypeEditorEditStyle.DropDown;
        }
    }
}

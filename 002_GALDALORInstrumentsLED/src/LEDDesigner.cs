/*
 * Design-time support for LED that hides Enabled, BackgroundImage, Text, ForeColor, RightToLeft
 * and Font from the property list, after BaseDesigner's own filtering has run.
 */
namespace GALDALOR.Instruments.LED
{
    using GALDALOR.Instruments.Common;
    using System.Collections;

    public class LEDDesigner : BaseDesigner
    {
        protected override void PostFilterProperties(IDictionary Properties)
        {
            string[] strArray = new string[] { "Enabled", "BackgroundImage", "Text", "ForeColor", "RightToLeft", "Font" };
            base.PostFilterAttributes(Properties);
            foreach (string str in strArray)
            {
                Properties.Remove(str);
            }
        }
    }
}

/*
 * Generates and reads designer code for LED by delegating to the serializer registered for LED's
 * base type. It then appends statements that rebuild the Styles and LEDs collections, whose
 * properties are hidden from default serialization. For each style it adds a Styles.Create call
 * carrying the name, images, colors and shape, and for each LED a LEDs.UpdateItem call with its
 * position and style ID. Deserialization is handed entirely to the base type's serializer.
 */
namespace GALDALOR.Instruments.LED
{
    using GALDALOR.Instruments.Common;
    using System.CodeDom;
    using System.ComponentModel.Design.Serialization;

    public class LEDSerializer : CodeDomSerializer
    {
        public override object Deserialize(IDesignerSerializationManager manager, object codeDomObject)
        {
            // Asking for the serializer of LED's base type instead of LED itself avoids getting
            // this class back, which would recurse.
            CodeDomSerializer serializer = (CodeDomSerializer) manager.GetSerializer(typeof(GALDALOR.Instruments.LED.LED).BaseType, typeof(CodeDomSerializer));
            return serializer.Deserialize(manager, codeDomObject);
        }

        public override object Serialize(IDesignerSerializationManager manager, object value)
        {
            CodeDomSerializer serializer = (CodeDomSerializer) manager.GetSerializer(typeof(GALDALOR.Instruments.LED.LED).BaseType, typeof(CodeDomSerializer));
            // Once the base serializer has produced its output, the control is marked not dirty,
            // before the collection statements are appended.
            object result = serializer.Serialize(manager, value);
            ((IBaseControl) value).SetDirty(false);
            if (result is CodeStatementCollection)
            {
                CodeStatementCollection statements = (CodeStatementCollection) result;
                // The appended calls target the expression that names the control. When there is
                // no such expression, or the base result is not a statement collection, nothing is
                // added.
                CodeExpression codeObject = base.SerializeToExpression(manager, value);
                if (codeObject != null)
                {
                    GALDALOR.Instruments.LED.LED led = (GALDALOR.Instruments.LED.LED) value;
                    // Styles are emitted before the LED statements that refer to them by name.
                    // Because the named Create overload updates an existing style with the same
                    // name, replaying these calls does not duplicate a style that is already
                    // there.
                    for (int i = 0; i < led.Styles.Count; i++)
                    {
                        LEDStyle style = led.Styles[i];
                        CodePropertyReferenceExpression targetObject = new CodePropertyReferenceExpression(codeObject, "Styles");
                        CodeMethodInvokeExpression createCall = new CodeMethodInvokeExpression(targetObject, "Create", new CodeExpression[0]);
                        createCall.Parameters.Add(base.SerializeToExpression(manager, style.GetName()));
                        createCall.Parameters.Add(base.SerializeToExpression(manager, style.OnImage));
                        createCall.Parameters.Add(base.SerializeToExpression(manager, style.OffImage));
                        createCall.Parameters.Add(base.SerializeToExpression(manager, style.OnColor));
                        createCall.Parameters.Add(base.SerializeToExpression(manager, style.OffColor));
                        createCall.Parameters.Add(base.SerializeToExpression(manager, style.ShapeStyle));
                        statements.Add(createCall);
                    }
                    if (led.LEDs.Count > 0)
                    {
                        for (int j = 0; j < led.LEDs.Count; j++)
                        {
                            Segment segment = led.LEDs[j];
                            CodePropertyReferenceExpression ledsProperty = new CodePropertyReferenceExpression(codeObject, "LEDs");
                            // Each LED records only its position and StyleID; its Enabled state is
                            // not emitted.
                            CodeMethodInvokeExpression updateCall = new CodeMethodInvokeExpression(ledsProperty, "UpdateItem", new CodeExpression[0]);
                            updateCall.Parameters.Add(base.SerializeToExpression(manager, j));
                            updateCall.Parameters.Add(base.SerializeToExpression(manager, segment.StyleID));
                            statements.Add(updateCall);
                        }
                    }
                }
            }
            return result;
        }
    }
}

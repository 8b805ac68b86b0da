/*
 * Holds the named LEDStyle objects of one LED control and keeps their names distinct. Names are
 * compared by exact, case-sensitive string equality with a linear scan. New styles made by the
 * parameterless Create, or added by paste, get a unique name derived from the one they carry. The
 * named Create overload works as an upsert, reusing a style that already has that name, and is the
 * form that LEDSerializer emits. The indexer finds a style by name, by position or by identity,
 * and throws ArgumentException for anything else.
 */
namespace GALDALOR.Instruments.LED
{
    using GALDALOR.Instruments.Common;
    using System;
    using System.ComponentModel;
    using System.Drawing;

    public class LEDStyleCollection : BaseCollection
    {
        internal LEDStyleCollection(GALDALOR.Instruments.Common.IBaseControl basecontrol) : base(basecontrol)
        {
            this._name = "Styles";
            this._rootChildName = "Style";
        }

        /// <summary>
        /// Linear, case-sensitive scan; an empty collection always reports false.
        /// </summary>
        private bool NameFound(string name)
        {
            bool found = false;
            foreach (LEDStyle style in this._list)
            {
                if (style.GetName() == name)
                {
                    found = true;
                    break;
                }
            }
            return found;
        }

        /// <summary>
        /// A free name is returned unchanged. A taken name loses its trailing digits and gets 1, 2,
        /// and so on appended until the result is free: with Style1 and Style2 present, a request
        /// for Style1 becomes Style, then Style1 (taken), then Style2 (taken), then Style3.
        /// </summary>
        internal string GetUniqueName(string requestedName)
        {
            if (this.NameFound(requestedName))
            {
                string digits = "0123456789";
                string baseName = requestedName;
                baseName = baseName.TrimEnd(digits.ToCharArray());
                string name = null;
                int suffix = 1;
                do
                {
                    name = baseName + suffix;
                    suffix++;
                }
                while (this.NameFound(name));
                return name;
            }
            return requestedName;
        }

        protected override GALDALOR.Instruments.Common.IBaseObject CreateObject()
        {
            return this.Create();
        }

        [Description("Creates a new LEDStyle that is initialized with the specified parameters.")]
        public LEDStyle Create(string name, string imageIndexOn, string imageIndexOff, Color onColor, Color offColor, LEDShapeStyle style)
        {
            LEDStyle ledStyle = null;
            bool found = false;
            foreach (LEDStyle existing in this._list)
            {
                if (existing.GetName() == name)
                {
                    ledStyle = existing;
                    found = true;
                    break;
                }
            }
            if (!found)
            {
                ledStyle = new LEDStyle(this._control, this);
                ledStyle.PutName(name);
            }
            ledStyle.OnImage = imageIndexOn;
            ledStyle.OffImage = imageIndexOff;
            ledStyle.OnColor = onColor;
            ledStyle.OffColor = offColor;
            ledStyle.ShapeStyle = style;
            if (!found)
            {
                this._list.Add(ledStyle);
            }
            this.StaticUpdate();
            return ledStyle;
        }

        [Description("Creates a new LEDStyle instance and adds it to the collection.")]
        public LEDStyle Create()
        {
            LEDStyle style = new LEDStyle(this._control, this);
            style.PutName(this.GetUniqueName(style.GetName()));
            this._list.Add(style);
            this.StaticUpdate();
            return style;
        }

        protected override bool CanPaste(object pasteobject)
        {
            if (pasteobject is LEDStyle)
            {
                return true;
            }
            return false;
        }

        /// <summary>
        /// A pasted style is renamed to a free name and re-attached to this control and collection
        /// before the base class adds it; other objects are passed to the base class untouched.
        /// </summary>
        protected override int Add(object o)
        {
            if (o is LEDStyle)
            {
                LEDStyle style = (LEDStyle) o;
                string uniqueName = this.GetUniqueName(style.GetName());
                style.Initialize(this._control, this);
                style.PutName(uniqueName);
            }
            return base.Add(o);
        }

        [Description("Gets an existing LEDStyle object in the LEDStyleCollection.")]
        public LEDStyle this[object Index]
        {
            get
            {
                if (Index is string)
                {
                    foreach (LEDStyle style in this._list)
                    {
                        if (style.GetName() == ((string) Index))
                        {
                            return style;
                        }
                    }
                    throw new ArgumentException("This is not a valid Name!");
                }
                if (Index is int)
                {
                    int position = (int) Index;
                    if ((position >= 0) && (position < this._list.Count))
                    {
                        return (LEDStyle) this._list[position];
                    }
                    throw new ArgumentException("This Index value is out of range!");
                }
                if (Index is LEDStyle)
                {
                    foreach (LEDStyle contained in this._list)
                    {
                        if (contained == Index)
                        {
                            return contained;
                        }
                    }
                    throw new ArgumentException("This object is not contained in collection!");
                }
                throw new ArgumentException("Invalid argument type (try using int)");
            }
        }
    }
}

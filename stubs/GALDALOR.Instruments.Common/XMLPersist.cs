// Stand-in for XMLPersist of GALDALOR.Instruments.Common (the LED's missing base library): reads and
// writes an object's settings as attributes of one XML element. A value equal to its default is not
// written, and a missing one reads back as the default; a collection is a child element with one
// "Item" element per object.
using System.ComponentModel;
using System.Xml;

namespace GALDALOR.Instruments.Common
{
    public class XMLPersist
    {
        private readonly XmlElement _node;

        public XMLPersist(XmlElement node)
        {
            _node = node;
        }

        public void AddValue(string name, object value, object defaultValue)
        {
            if (!Equals(value, defaultValue))
                _node.SetAttribute(name, TypeDescriptor.GetConverter(value.GetType()).ConvertToInvariantString(value));
        }

        public void GetValue<T>(string name, ref T value, T defaultValue)
        {
            value = _node.HasAttribute(name) ? (T) Parse(typeof(T), name) : defaultValue;
        }

        // A missing value keeps current.
        public object GetValue(string name, object current, object defaultValue)
        {
            return _node.HasAttribute(name) ? Parse(defaultValue.GetType(), name) : current;
        }

        public void AddValue(string name, BaseCollection collection)
        {
            XmlElement list = _node.OwnerDocument.CreateElement(name);
            _node.AppendChild(list);
            foreach (BaseCollectionObject o in collection)
            {
                XmlElement item = _node.OwnerDocument.CreateElement("Item");
                list.AppendChild(item);
                o.WriteXML(new XMLPersist(item));
            }
        }

        // Each stored item becomes a new object of the collection, then reads its settings.
        public void GetValue(string name, BaseCollection collection)
        {
            XmlElement list = _node[name];
            if (list == null)
                return;
            foreach (XmlNode item in list.ChildNodes)
            {
                XmlElement element = item as XmlElement;
                if (element != null)
                    ((BaseCollectionObject) collection.CreateObject()).ReadXML(new XMLPersist(element));
            }
        }

        private object Parse(System.Type type, string name)
        {
            return TypeDescriptor.GetConverter(type).ConvertFromInvariantString(_node.GetAttribute(name));
        }
    }
}

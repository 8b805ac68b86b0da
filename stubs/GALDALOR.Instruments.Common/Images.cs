// Stand-in for ImageCollection, ImageObject, ImageWrapper and XMLDataType of
// GALDALOR.Instruments.Common (the LED's missing base library): a component holding named images
// (set as one DataStream, as the designers do from the form's resources), and a reference to one of
// them by name ("[none]" for none) resolved through the control's image collection.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace GALDALOR.Instruments.Common
{
    // The images of an ImageCollection as stored in a form's resources.
    [Serializable]
    public class XMLDataType
    {
        internal string[] Names = new string[0];
        internal Image[] Images = new Image[0];
    }

    public class ImageCollection : Component, IEnumerable
    {
        private readonly ArrayList _images = new ArrayList();
        private XMLDataType _dataStream;

        public XMLDataType DataStream
        {
            get { return _dataStream; }
            set
            {
                _dataStream = value;
                _images.Clear();
                if (value != null)
                    for (int i = 0; i < value.Names.Length && i < value.Images.Length; i++)
                        _images.Add(new ImageObject(this, value.Names[i], value.Images[i]));
            }
        }

        // The image of that name, or null.
        public object this[string name]
        {
            get
            {
                foreach (ImageObject o in _images)
                    if (o.Name == name)
                        return o.Image;
                return null;
            }
        }

        internal void Remove(ImageObject o)
        {
            _images.Remove(o);
        }

        public IEnumerator GetEnumerator()
        {
            return _images.GetEnumerator();
        }
    }

    public class ImageObject : IBaseObject
    {
        private readonly ImageCollection _owner;
        private TreeNode _node;

        internal ImageObject(ImageCollection owner, string name, Image image)
        {
            _owner = owner;
            Name = name;
            Image = image;
        }

        public string Name { get; private set; }
        internal Image Image { get; private set; }

        public TreeNode GetTreeNode()
        {
            if (_node == null)
                _node = new TreeNode(Name) { Tag = this };
            return _node;
        }

        public void TreeRemove()
        {
            _owner.Remove(this);
        }

        // An image belongs to its collection, not to a control.
        public IBaseControl GetBaseControl()
        {
            return null;
        }
    }

    public class ImageWrapper
    {
        private readonly IBaseControl _control;
        private string _index = "[none]";

        public event EventHandler Updated;

        internal ImageWrapper(IBaseControl control)
        {
            _control = control;
        }

        public string Index
        {
            get { return _index; }
            internal set
            {
                _index = string.IsNullOrEmpty(value) ? "[none]" : value;
                if (Updated != null)
                    Updated(this, EventArgs.Empty);
            }
        }

        // The named image from the control's image collection; null for "[none]" or a missing name.
        public Image GetImage()
        {
            if (_index == "[none]")
                return null;
            IUsesImages owner = _control as IUsesImages;
            if (owner == null || owner.Images == null)
                return null;
            return owner.Images[_index] as Image;
        }
    }
}

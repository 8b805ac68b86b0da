// Stand-in for BaseCollection and BaseCollectionObject of GALDALOR.Instruments.Common (the LED's
// missing base library): a named list of objects that belong to one control (the LED's segments and
// styles). Changes are passed on to the control to repaint.
using System;
using System.Collections;
using System.Windows.Forms;

namespace GALDALOR.Instruments.Common
{
    public abstract class BaseCollection : IEnumerable
    {
        protected ArrayList _list = new ArrayList();
        protected IBaseControl _control;
        protected UIConfigDialog _dialog;
        protected string _name;
        protected string _rootChildName;

        protected BaseCollection(IBaseControl control)
        {
            _control = control;
        }

        public int Count
        {
            get { return _list.Count; }
        }

        public object this[object index]
        {
            get { return Find(index); }
        }

        protected internal virtual int Add(object o)
        {
            int position = _list.Add(o);
            StaticUpdate();
            return position;
        }

        protected internal abstract IBaseObject CreateObject();

        protected virtual bool CanPaste(object pasteobject)
        {
            return false;
        }

        // By position (any integer type) or by name.
        protected object Find(object index)
        {
            string name = index as string;
            if (name != null)
            {
                foreach (object o in _list)
                    if (((BaseCollectionObject) o).GetName() == name)
                        return o;
                throw new ArgumentException("No object named " + name);
            }
            int position = Convert.ToInt32(index);
            if (position < 0 || position >= _list.Count)
                throw new ArgumentOutOfRangeException("index");
            return _list[position];
        }

        public void Clear()
        {
            _list.Clear();
            StaticUpdate();
        }

        // Creates one new object; CreateObject adds it to the list itself.
        protected IBaseObject TreeInsertNew()
        {
            IBaseObject o = CreateObject();
            if (_dialog != null)
                _dialog.RefreshPropGrid();
            return o;
        }

        internal void Remove(object o)
        {
            _list.Remove(o);
            StaticUpdate();
        }

        protected void StaticUpdate()
        {
            BaseControl control = _control as BaseControl;
            if (control != null)
                control.StaticUpdate();
        }

        public IEnumerator GetEnumerator()
        {
            return _list.GetEnumerator();
        }
    }

    public abstract class BaseCollectionObject : IBaseObject
    {
        protected IBaseControl _control;
        private BaseCollection _collection;
        private string _name = "";
        private TreeNode _node;

        protected BaseCollectionObject()
        {
        }

        protected void Initialize(IBaseControl control, BaseCollection collection)
        {
            _control = control;
            _collection = collection;
        }

        public string Name
        {
            get { return _name; }
            set { _name = value; }
        }

        public string GetName()
        {
            return _name;
        }

        public void PutName(string name)
        {
            _name = name;
        }

        public IBaseControl GetBaseControl()
        {
            return _control;
        }

        protected internal virtual void ReadXML(XMLPersist info)
        {
            info.GetValue("Name", ref _name, _name);
        }

        protected internal virtual void WriteXML(XMLPersist info)
        {
            info.AddValue("Name", _name, "");
        }

        protected void StaticUpdate()
        {
            BaseControl control = _control as BaseControl;
            if (control != null)
                control.StaticUpdate();
        }

        protected void DynamicUpdate()
        {
            BaseControl control = _control as BaseControl;
            if (control != null)
                control.DynamicUpdate();
        }

        // Holds nothing that needs releasing.
        public void Dispose()
        {
        }

        public TreeNode GetTreeNode()
        {
            if (_node == null)
                _node = new TreeNode(_name) { Tag = this };
            return _node;
        }

        public void TreeRemove()
        {
            if (_collection != null)
                _collection.Remove(this);
        }
    }
}

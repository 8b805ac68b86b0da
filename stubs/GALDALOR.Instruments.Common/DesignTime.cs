// Stand-in for the design-time helpers of GALDALOR.Instruments.Common (the LED's missing base
// library) that the LED names: the configuration dialog, the value track bar, the drop-down list
// box of its property editors, the editor and designer base classes.
using System.Collections;
using System.Drawing.Design;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace GALDALOR.Instruments.Common
{
    // Lists the objects of a control on the left and edits the chosen one in a property grid.
    public class UIConfigDialog : Form
    {
        private readonly ListBox _objects = new ListBox();
        private readonly PropertyGrid _grid = new PropertyGrid();
        private readonly ArrayList _items = new ArrayList();

        public UIConfigDialog()
        {
            _objects.Dock = DockStyle.Left;
            _grid.Dock = DockStyle.Fill;
            Controls.Add(_grid);
            Controls.Add(_objects);
            _objects.SelectedIndexChanged += delegate
            {
                _grid.SelectedObject = _objects.SelectedIndex < 0 ? null : _items[_objects.SelectedIndex];
            };
        }

        public void AddObject(object o)
        {
            AddObject(o, o.GetType().Name);
        }

        public void AddObject(object o, string name)
        {
            _items.Add(o);
            _objects.Items.Add(name);
        }

        public void SetSelectedObject(object o)
        {
            _objects.SelectedIndex = _items.IndexOf(o);
            _grid.SelectedObject = o;
        }

        public void RefreshPropGrid()
        {
            _grid.Refresh();
        }
    }

    // Range and display options a control gives the track bar that edits its value.
    public class FlashTrackBar : Control
    {
        public double Min { get; set; }
        public double Max { get; set; }
        public bool ShowGradient { get; set; }
        public bool ShowPercentage { get; set; }
        public bool ShowValue { get; set; }
    }

    // Closes the property editor's drop-down once an item is clicked.
    public class ListBoxEditorCtrl : ListBox
    {
        public IWindowsFormsEditorService edSvc;

        protected override void OnClick(System.EventArgs e)
        {
            base.OnClick(e);
            if (edSvc != null)
                edSvc.CloseDropDown();
        }
    }

    // Editors named in the LED's [Editor] attributes; the plain UITypeEditor behaviour.
    public class ElipseConfigEditor : UITypeEditor { }
    public class FlashTrackBarValueEditor : UITypeEditor { }
    public class IconDropDownParent : UITypeEditor { }

    public class BaseDesigner : ControlDesigner { }
}

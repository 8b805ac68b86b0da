// Stand-in for the interfaces of GALDALOR.Instruments.Common (the LED's missing base library):
// only the members the LED sources call.
using System.Windows.Forms;

namespace GALDALOR.Instruments.Common
{
    public interface IBaseControl
    {
        bool IsInitializing();
        void SetDirty(bool dirty);
    }

    public interface IBaseObject
    {
        TreeNode GetTreeNode();
        void TreeRemove();
        IBaseControl GetBaseControl();
    }

    public interface IUsesImages
    {
        ImageCollection Images { get; }
    }

    public interface IFlashTrackInfo
    {
        void Configure(string context, FlashTrackBar bar);
    }
}

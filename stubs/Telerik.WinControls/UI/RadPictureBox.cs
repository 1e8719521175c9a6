// Stands in for Telerik UI for WinForms: RadPictureBox is a real PictureBox; ImageLayout sets its SizeMode.
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadPictureBox : PictureBox
    {
        private readonly RadElementTree tree;
        private RadImageLayout imageLayout;

        public RadPictureBox()
        {
            tree = new RadElementTree(this, new LightVisualElement());
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        /// <summary>
        /// Only the name is kept here, while Telerik applies the named theme.
        /// </summary>
        public string ThemeName { get; set; }

        public RadImageLayout ImageLayout
        {
            get => imageLayout;
            set
            {
                imageLayout = value;
                SizeMode = value == RadImageLayout.Stretch ? PictureBoxSizeMode.StretchImage
                    : value == RadImageLayout.Zoom ? PictureBoxSizeMode.Zoom
                    : value == RadImageLayout.Center ? PictureBoxSizeMode.CenterImage
                    : PictureBoxSizeMode.Normal;
            }
        }
    }
}

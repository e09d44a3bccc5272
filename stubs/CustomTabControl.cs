// Stand-in for the CustomTabControl (System.Windows.Forms), which can't be had here: a plain TabControl
// that takes the style properties its designer sets; the styles are kept and not drawn.
using System.Drawing;

namespace System.Windows.Forms
{
    public enum TabStyle { None, Default, VisualStudio, Rounded, Angled, Chrome, IE8, VS2010 }

    public class CustomTabControl : TabControl
    {
        public TabStyle DisplayStyle { get; set; }
        public TabStyleProvider DisplayStyleProvider { get; } = new TabStyleProvider();
    }

    public class TabStyleProvider
    {
        public Color BorderColor { get; set; }
        public Color BorderColorHot { get; set; }
        public Color BorderColorSelected { get; set; }
        public Color CloserColor { get; set; }
        public bool FocusTrack { get; set; }
        public bool HotTrack { get; set; }
        public ContentAlignment ImageAlign { get; set; }
        public float Opacity { get; set; }
        public int Overlap { get; set; }
        public Point Padding { get; set; }
        public int Radius { get; set; }
        public bool ShowTabCloser { get; set; }
        public Color TextColor { get; set; }
        public Color TextColorDisabled { get; set; }
        public Color TextColorSelected { get; set; }
    }
}

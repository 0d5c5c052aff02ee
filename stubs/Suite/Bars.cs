// Stand-in for the menus of the DevExpress.XtraBars namespace: bar items raising ItemClick, and
// popup menus shown as Windows Forms context menus, at a point or on a right click of a control.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraBars.Ribbon {
    public enum RibbonItemStyles { Default, Large, SmallWithText }
}

namespace DevExpress.XtraBars {
    public class ItemClickEventArgs : EventArgs {
        public ItemClickEventArgs(BarItem item) {
            Item = item;
        }
        public BarItem Item { get; private set; }
    }

    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public class BarItem : Component {
        public string Caption { get; set; }
        public int Id { get; set; }
        public int ImageIndex { get; set; }
        public string Name { get; set; }
        internal BarManager Manager { get; set; }

        public event ItemClickEventHandler ItemClick;

        /// <summary>
        /// Clicks the item, as its menu entry does.
        /// </summary>
        public void PerformClick() {
            ItemClickEventHandler handler = ItemClick;
            if (handler != null)
                handler(this, new ItemClickEventArgs(this));
        }
    }

    public class BarButtonItem : BarItem {
        public Ribbon.RibbonItemStyles RibbonStyle { get; set; }
    }

    public class BarDockControl : Control {
    }

    public class LinkPersistInfo {
        public LinkPersistInfo(BarItem item) {
            Item = item;
        }
        public BarItem Item { get; private set; }
    }

    public class LinksInfo : CollectionBase {
        public LinkPersistInfo this[int index] { get { return (LinkPersistInfo)List[index]; } }
        public void AddRange(LinkPersistInfo[] links) {
            foreach (LinkPersistInfo link in links)
                List.Add(link);
        }
    }

    public class BarItems : CollectionBase {
        readonly BarManager manager;
        internal BarItems(BarManager manager) {
            this.manager = manager;
        }
        public void AddRange(BarItem[] items) {
            foreach (BarItem item in items) {
                item.Manager = manager;
                List.Add(item);
            }
        }
    }

    public class BarDockControls : CollectionBase {
        public void Add(BarDockControl control) {
            List.Add(control);
        }
    }

    public class BarManager : Component, ISupportInitialize {
        readonly BarItems items;
        readonly BarDockControls dockControls = new BarDockControls();

        public BarManager() {
            items = new BarItems(this);
        }

        public BarManager(IContainer container) : this() {
            container.Add(this);
        }

        public BarItems Items { get { return items; } }
        public BarDockControls DockControls { get { return dockControls; } }
        public Control Form { get; set; }
        public object Images { get; set; }
        public int MaxItemId { get; set; }

        /// <summary>
        /// A right click on control shows menu there.
        /// </summary>
        public void SetPopupContextMenu(Control control, PopupMenu menu) {
            control.MouseUp += (sender, e) => {
                if (e.Button == MouseButtons.Right)
                    menu.ShowPopup(control.PointToScreen(e.Location));
            };
        }

        internal Image GetImage(int index) {
            // Only an ImageCollection gives images here. An ImageList or any other object set as
            // Images leaves every menu entry without an image. DevExpress is different: its
            // BarManager.Images also accepts an ImageList.
            ImageCollection images = Images as ImageCollection;
            return images != null && index >= 0 && index < images.Images.Count ? images.Images[index] : null;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class PopupMenu : Component, ISupportInitialize {
        readonly LinksInfo linksPersistInfo = new LinksInfo();
        ContextMenuStrip strip;

        public PopupMenu() {
        }

        public PopupMenu(IContainer container) {
            container.Add(this);
        }

        public string Name { get; set; }
        public BarManager Manager { get; set; }
        public LinksInfo LinksPersistInfo { get { return linksPersistInfo; } }

        /// <summary>
        /// Shows the menu of the linked items at a screen point.
        /// </summary>
        public void ShowPopup(Point point) {
            if (strip != null)
                strip.Dispose();
            strip = new ContextMenuStrip();
            foreach (LinkPersistInfo link in linksPersistInfo) {
                BarItem item = link.Item;
                ToolStripMenuItem entry = new ToolStripMenuItem(item.Caption);
                if (Manager != null)
                    entry.Image = Manager.GetImage(item.ImageIndex);
                entry.Click += (sender, e) => item.PerformClick();
                strip.Items.Add(entry);
            }
            strip.Show(point);
        }

        public void BeginInit() { }
        public void EndInit() { }

        protected override void Dispose(bool disposing) {
            if (disposing && strip != null)
                strip.Dispose();
            base.Dispose(disposing);
        }
    }
}

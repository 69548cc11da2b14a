// Remplaçant de DevExpress.XtraLayout (DevExpress non servi) : LayoutControl est un Panel qui place le contrôle
// de chaque élément de Root à la place que le concepteur lui a donnée, mise à l'échelle de sa taille du moment ;
// les éléments cachés (HiddenItems) cachent leur contrôle.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraLayout
{
    public enum SizeConstraintsType { Default, SupportHorzAlignment, Custom }
    public enum LayoutVisibility { Always, Never, OnlyInCustomization, OnlyInRuntime }

    public class OptionsCustomizationForm
    {
        public Rectangle DesignTimeCustomizationFormPositionAndSize { get; set; }
    }

    public class BaseLayoutItem : Component, ISupportInitialize
    {
        public string Name { get; set; }
        public string Text { get; set; }
        public string CustomizationFormText { get; set; }
        public bool TextVisible { get; set; } = true;
        public Size TextSize { get; set; }
        public Point Location { get; set; }
        public Size Size { get; set; }
        public Size MinSize { get; set; }
        public Size MaxSize { get; set; }
        public SizeConstraintsType SizeConstraintsType { get; set; }
        public ContentAlignment ImageAlignment { get; set; }
        public Image Image { get; set; }
        public bool AllowHotTrack { get; set; } = true;
        public LayoutVisibility Visibility { get; set; }
        public AppearanceObject AppearanceItemCaption { get; } = new AppearanceObject();
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class LayoutControlItem : BaseLayoutItem
    {
        public Control Control { get; set; }
    }

    public class EmptySpaceItem : BaseLayoutItem { }

    public class LayoutGroupItemCollection : List<BaseLayoutItem>
    {
        public void AddRange(BaseLayoutItem[] items) { base.AddRange(items); }
    }

    public class LayoutControlGroup : BaseLayoutItem
    {
        public LayoutGroupItemCollection Items { get; } = new LayoutGroupItemCollection();
        public AppearanceObject AppearanceGroup { get; } = new AppearanceObject();
        public ImageLayout BackgroundImageLayout { get; set; }
        public bool BackgroundImageVisible { get; set; }
        public Image BackgroundImage { get; set; }
        public DefaultBoolean EnableIndentsWithoutBorders { get; set; }
        public bool GroupBordersVisible { get; set; } = true;
    }

    /// <summary>
    /// Unlike the DevExpress LayoutControl, which draws item captions and group borders and sizes
    /// items by their constraints, this stub draws nothing of its own. It only moves each item's
    /// control to that item's Location and Size, scaled to the client size: a Root 420 wide in a
    /// client 820 wide gives a factor of 800/400 = 2. Text, TextVisible, Image and MinSize have no
    /// effect here.
    /// </summary>
    public class LayoutControl : Panel, ISupportInitialize
    {
        public LayoutGroupItemCollection HiddenItems { get; } = new LayoutGroupItemCollection();
        public OptionsCustomizationForm OptionsCustomizationForm { get; } = new OptionsCustomizationForm();
        public LayoutControlGroup Root { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();

        // Marge du groupe racine autour des éléments, et marge de chaque élément autour de son contrôle.
        private const int CONST_MARGE_RACINE = 10;
        private const int CONST_MARGE_ELEMENT = 2;
        private bool m_bln_Charge;

        public void BeginInit() { m_bln_Charge = false; }

        /// <summary>Fin du chargement : les contrôles des éléments cachés sont cachés, les autres placés.</summary>
        public void EndInit()
        {
            foreach (BaseLayoutItem item in HiddenItems)
            {
                LayoutControlItem lci = item as LayoutControlItem;
                if (lci != null && lci.Control != null) lci.Control.Visible = false;
            }
            m_bln_Charge = true;
            PerformLayout();
        }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            if (!m_bln_Charge || Root == null || Root.Size.Width <= 2 * CONST_MARGE_RACINE || Root.Size.Height <= 2 * CONST_MARGE_RACINE) return;
            double dblX = (double)(ClientSize.Width - 2 * CONST_MARGE_RACINE) / (Root.Size.Width - 2 * CONST_MARGE_RACINE);
            double dblY = (double)(ClientSize.Height - 2 * CONST_MARGE_RACINE) / (Root.Size.Height - 2 * CONST_MARGE_RACINE);
            Placer(Root, dblX, dblY);
        }

        private void Placer(LayoutControlGroup groupe, double dblX, double dblY)
        {
            foreach (BaseLayoutItem item in groupe.Items)
            {
                if (item is LayoutControlGroup) { Placer((LayoutControlGroup)item, dblX, dblY); continue; }
                LayoutControlItem lci = item as LayoutControlItem;
                if (lci == null || lci.Control == null) continue;
                int intX = CONST_MARGE_RACINE + (int)(lci.Location.X * dblX) + CONST_MARGE_ELEMENT;
                int intY = CONST_MARGE_RACINE + (int)(lci.Location.Y * dblY) + CONST_MARGE_ELEMENT;
                int intL = (int)(lci.Size.Width * dblX) - 2 * CONST_MARGE_ELEMENT;
                int intH = (int)(lci.Size.Height * dblY) - 2 * CONST_MARGE_ELEMENT;
                if (lci.MaxSize.Height > 0) intH = Math.Min(intH, (int)(lci.MaxSize.Height * dblY) - 2 * CONST_MARGE_ELEMENT);
                lci.Control.Bounds = new Rectangle(intX, intY, Math.Max(intL, 0), Math.Max(intH, 0));
            }
        }
    }
}

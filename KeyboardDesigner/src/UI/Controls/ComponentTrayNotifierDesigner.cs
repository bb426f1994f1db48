/*
 * Places the designed control in the form designer's component tray as well as on the design
 * surface. When the designer host offers no tray yet, a throwaway component is created and at once
 * destroyed, and the tray is looked up again in between.
 */
#region

using System.ComponentModel;
using System.ComponentModel.Design;
using System.Windows.Forms.Design;
using KeyboardDesigner.BL.KDUtilities;

#endregion

namespace KeyboardDesigner.UI.Controls
{
    internal class ComponentTrayNotifierDesigner : ControlDesigner
    {
        public override void Initialize(IComponent component)
        {
            var service = (IDesignerHost) component.Site.GetService(typeof (IDesignerHost));
            var tray = (ComponentTray) service.GetService(typeof (ComponentTray));
            if (tray == null)
            {
                IComponent comp = service.CreateComponent(typeof (myComponent));
                tray = (ComponentTray) service.GetService(typeof (ComponentTray));
                service.DestroyComponent(comp);
            }
            if (tray != null)
            {
                try
                {
                    tray.AddComponent(component);
                }
                catch
                {
                    //don't understand the error
                    //so we just catch all exceptions
                }
            }
            base.Initialize(component);
        }

        /// <summary>
        /// Empty type used only for that throwaway component.
        /// </summary>
        private class myComponent : Component
        {
        }
    }
}

/*
 * Builds one ScrollbarSetting the first time Settings is read, runs its InitialSetting, and then
 * returns that same object on every later access.
 */
using DotNetScrollbarSetting;

namespace LabelDesigner
{
    public sealed class ScrollBarSetting
    {
    
        private static ScrollbarSetting m_sbrSettings;

        private ScrollBarSetting()
        {
        }

        public static ScrollbarSetting Settings
        {
            get
            {
                
                if (m_sbrSettings == null)
                {
                    m_sbrSettings = new ScrollbarSetting();
                    m_sbrSettings.InitialSetting();
                }
                return m_sbrSettings;
            }

        }

    }
}

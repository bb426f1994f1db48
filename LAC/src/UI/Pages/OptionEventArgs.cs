/*
 * Event data carrying one ActivationOption, fixed at construction and exposed read-only through
 * Option.
 */
#region
using System;
#endregion

namespace LAC.UI.Pages
{
  internal class OptionEventArgs : EventArgs
  {
    private readonly ActivationOption m_Option;

    public ActivationOption Option
    {
      get { return m_Option; }
    }

    public OptionEventArgs(ActivationOption option)
    {
      m_Option = option;
    }
  }
}

/*
 * Event data carrying an activation code fixed at construction, plus an Error flag that anyone
 * holding it can set.
 */
#region
using System;
#endregion

namespace LAC.UI.Pages
{
  internal class ActivationEventArgs : EventArgs
  {
    private readonly string m_activationCode;

    public bool Error { get; set; }

    public string ActivationCode
    {
      get { return m_activationCode; }
    }

    public ActivationEventArgs(string activationCode)
    {
      m_activationCode = activationCode;
    }
  }
}

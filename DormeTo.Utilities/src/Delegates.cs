using System;

#region Imports

#endregion

namespace DormeTo.Utilities
{
    /// <summary>
    /// Return invocator delegate
    /// </summary>
    /// <typeparam name="TReturn"></typeparam>
    /// <returns></returns>
    public delegate TReturn ReturnInvoker<TReturn>();


    /// <summary>
    /// Delegate OneParameterInvoker takes 1 parameter and does not return anything.
    /// </summary>
    /// <typeparam name="TFirst"></typeparam>
    /// <param name="arg1"></param>
    public delegate void OneParameterInvoker<TFirst>(TFirst arg1);

    /// <summary>
    /// Delegate OneParameterInvoker takes 1 parameter and returns a value.
    /// </summary>
    /// <typeparam name="TFirst"></typeparam>
    /// <typeparam name="TReturn"></typeparam>
    /// <param name="arg1"></param>
    /// <returns></returns>
    public delegate TReturn OneParameterInvoker<TFirst, TReturn>(TFirst arg1);
}

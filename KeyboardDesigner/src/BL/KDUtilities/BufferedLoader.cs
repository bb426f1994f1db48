using System;

namespace KeyboardDesigner.BL.KDUtilities
{
    /// <summary>
    /// The shared BufferedLoader of DormeTo.Utilities (the loader runs once per key), giving the
    /// designer's own LoadResult.
    /// </summary>
    internal class BufferedLoader<K, V> : IDisposable
    {
        private readonly DormeTo.Utilities.BufferedLoader<K, V> _loader = new DormeTo.Utilities.BufferedLoader<K, V>();

        public LoadResult<V> Load(K key, Delegate loader, params object[] args)
        {
            DormeTo.Utilities.LoadResult<V> result = _loader.Load(key, loader, args);
            return new LoadResult<V>(result.Success, result.ReturnObject, result.Message, result.Success ? null : result.InnerException);
        }

        public void ClearAll(bool dispose)
        {
            _loader.ClearAll(dispose);
        }

        public void Dispose()
        {
            _loader.Dispose();
        }
    }
}

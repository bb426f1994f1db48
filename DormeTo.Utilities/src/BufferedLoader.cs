using System;
using System.Collections.Generic;

namespace DormeTo.Utilities
{
    /// <summary>
    /// A cache of loaded objects by key: the loader runs once per key, later loads of the same key
    /// return the stored object. A loader that throws stores nothing and gives a failed result.
    /// </summary>
    public class BufferedLoader<TKey, TValue> : IDisposable
    {
        private readonly Dictionary<TKey, TValue> _loaded = new Dictionary<TKey, TValue>();

        /// <summary>
        /// Returns the object stored under key, or runs loader with args, stores and returns its result.
        /// </summary>
        public LoadResult<TValue> Load(TKey key, Delegate loader, params object[] args)
        {
            lock (_loaded)
            {
                TValue value;
                if (_loaded.TryGetValue(key, out value))
                {
                    return new LoadResult<TValue>(true, value);
                }
                try
                {
                    value = (TValue)loader.DynamicInvoke(args);
                }
                catch (System.Reflection.TargetInvocationException e)
                {
                    return new LoadResult<TValue>(false, default(TValue), e.InnerException.Message, e.InnerException);
                }
                _loaded.Add(key, value);
                return new LoadResult<TValue>(true, value);
            }
        }

        /// <summary>
        /// Forgets every stored object, disposing those that are IDisposable when dispose is true.
        /// </summary>
        public void ClearAll(bool dispose)
        {
            lock (_loaded)
            {
                if (dispose)
                {
                    foreach (TValue value in _loaded.Values)
                    {
                        var disposable = value as IDisposable;
                        if (disposable != null)
                        {
                            disposable.Dispose();
                        }
                    }
                }
                _loaded.Clear();
            }
        }

        public void Dispose()
        {
            ClearAll(true);
        }
    }
}

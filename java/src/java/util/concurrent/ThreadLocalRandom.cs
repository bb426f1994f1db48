/*
 * Wraps Java's ThreadLocalRandom, adding its ranged nextInt, nextLong and nextDouble forms and the
 * static current() accessor on top of the Random base. No public constructor builds a new Java
 * generator; C# callers get one from current() or by wrapping an existing reference. Every method
 * forwards through a handle cached once in the static constructor.
 */
using Caffeine.Jni;

namespace java.util.concurrent
{
    public class ThreadLocalRandom : Random
    {
        private static readonly JClass clazz;
        private static readonly JMethod nextDouble_mid0;
        private static readonly JMethod nextDouble_mid1;
        private static readonly JMethod nextInt_mid2;
        private static readonly JMethod current_mid3;
        private static readonly JMethod nextLong_mid4;
        private static readonly JMethod nextLong_mid5;
        private static readonly JMethod setSeed_mid6;
        public static JClass JClass
        {
            get { return clazz; }
        }
        static ThreadLocalRandom()
        {
            clazz = JClass.ForName("java/util/concurrent/ThreadLocalRandom");
            nextDouble_mid0 = clazz.GetMethod("nextDouble", "(D)D");
            nextDouble_mid1 = clazz.GetMethod("nextDouble", "(DD)D");
            nextInt_mid2 = clazz.GetMethod("nextInt", "(II)I");
            // current is a static Java method and is the only lookup here that uses
            // GetStaticMethod.
            current_mid3 = clazz.GetStaticMethod("current", "()Ljava/util/concurrent/ThreadLocalRandom;");
            nextLong_mid4 = clazz.GetMethod("nextLong", "(J)J");
            nextLong_mid5 = clazz.GetMethod("nextLong", "(JJ)J");
            setSeed_mid6 = clazz.GetMethod("setSeed", "(J)V");
        }
        protected ThreadLocalRandom(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public ThreadLocalRandom(JObject other) : base(other) { }
        /// <summary>
        /// Returns a value from 0 inclusive up to arg0 exclusive; Java rejects a bound that is not
        /// positive.
        /// </summary>
        public virtual double nextDouble(double arg0)
        {
            var _method = nextDouble_mid0;
            var _self = this;
            double _result;
            var _args = new object[] { arg0 };
            _result = _method.CallDouble(_self, _args);
            return _result;
        }
        public virtual double nextDouble(double arg0, double arg1)
        {
            var _method = nextDouble_mid1;
            var _self = this;
            double _result;
            var _args = new object[] { arg0, arg1 };
            _result = _method.CallDouble(_self, _args);
            return _result;
        }
        /// <summary>
        /// arg0 is the inclusive origin and arg1 the exclusive bound, so nextInt(1, 7) yields 1
        /// through 6; Java throws if arg0 is not below arg1.
        /// </summary>
        public virtual int nextInt(int arg0, int arg1)
        {
            var _method = nextInt_mid2;
            var _self = this;
            int _result;
            var _args = new object[] { arg0, arg1 };
            _result = _method.CallInt(_self, _args);
            return _result;
        }
        /// <summary>
        /// Passes null as the receiver because the static call has no instance; each call wraps the
        /// returned reference in a new C# object, and in Java that generator belongs to the calling
        /// thread.
        /// </summary>
        public static ThreadLocalRandom current()
        {
            var _method = current_mid3;
            java.util.concurrent.ThreadLocalRandom _result;
            _result = new ThreadLocalRandom(_method.CallObject(null));
            return _result;
        }
        public virtual long nextLong(long arg0)
        {
            var _method = nextLong_mid4;
            var _self = this;
            long _result;
            var _args = new object[] { arg0 };
            _result = _method.CallLong(_self, _args);
            return _result;
        }
        public virtual long nextLong(long arg0, long arg1)
        {
            var _method = nextLong_mid5;
            var _self = this;
            long _result;
            var _args = new object[] { arg0, arg1 };
            _result = _method.CallLong(_self, _args);
            return _result;
        }
        public override void setSeed(long arg0)
        {
            var _method = setSeed_mid6;
            var _self = this;
            var _args = new object[] { arg0 };
            _method.CallVoid(_self, _args);
        }
    }
}

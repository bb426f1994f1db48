/*
 * Exposes the Java timer thread class to C# as a Thread subclass whose run override forwards to
 * the Java run method through a handle resolved once in the static constructor.
 */
using Caffeine.Jni;

namespace java.util
{
    internal class TimerThread :
        java.lang.Thread
    {
        private static readonly JClass clazz;
        private static readonly JMethod run_mid0;
        
        static TimerThread()
        {
            clazz = JClass.ForName("java/util/TimerThread");
            
            // run(): void
            run_mid0 = clazz.GetMethod("run", "()V");
        }

        protected TimerThread(JConstructor ctr, params object[] args) : base(ctr, args) { }
        
        public TimerThread(JObject other) : base(other) { }
        
        public static JClass JClass
            { get { return clazz; } }
        
        public override void run()
        {
            // Calls the Java run through the cached handle with this as receiver, instead of
            // running the C# base implementation.
            run_mid0.CallVoid(this);
        }
    }
}

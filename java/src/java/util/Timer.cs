/*
 * Exposes the Java java.util.Timer class to C# code through JNI. The static constructor resolves
 * the Java class once and looks up each constructor and method by its JNI type descriptor, keeping
 * the handles in static fields. Every public constructor and method then packs its arguments into
 * an object array in descriptor order and forwards it to the matching handle, with this object as
 * the receiver. The class adds no instance state of its own, so all scheduling work happens in the
 * Java timer.
 */
namespace java.util {
    using System;
    using Caffeine.Jni;
    
    
    public class Timer : java.lang.Object {
        /// <summary>
        /// Java class handle, resolved once from the slash-separated JNI name and shared by every
        /// instance; the constructor and method handles below are looked up against it.
        /// </summary>
        private static readonly JClass clazz;
        
        private static readonly JConstructor ctor0;
        
        private static readonly JConstructor ctor1;
        
        private static readonly JConstructor ctor2;
        
        private static readonly JConstructor ctor3;
        
        private static readonly JMethod cancel_mid0;
        
        private static readonly JMethod schedule_mid1;
        
        private static readonly JMethod schedule_mid2;
        
        private static readonly JMethod schedule_mid3;
        
        private static readonly JMethod schedule_mid4;
        
        private static readonly JMethod purge_mid5;
        
        private static readonly JMethod scheduleAtFixedRate_mid6;
        
        private static readonly JMethod scheduleAtFixedRate_mid7;
        
        static Timer() {
            clazz = JClass.ForName("java/util/Timer");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Z)V");
            ctor2 = clazz.GetConstructor("()V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Z)V");
            cancel_mid0 = clazz.GetMethod("cancel", "()V");
            schedule_mid1 = clazz.GetMethod("schedule", "(Ljava/util/TimerTask;JJ)V");
            schedule_mid2 = clazz.GetMethod("schedule", "(Ljava/util/TimerTask;Ljava/util/Date;)V");
            schedule_mid3 = clazz.GetMethod("schedule", "(Ljava/util/TimerTask;J)V");
            schedule_mid4 = clazz.GetMethod("schedule", "(Ljava/util/TimerTask;Ljava/util/Date;J)V");
            purge_mid5 = clazz.GetMethod("purge", "()I");
            scheduleAtFixedRate_mid6 = clazz.GetMethod("scheduleAtFixedRate", "(Ljava/util/TimerTask;Ljava/util/Date;J)V");
            scheduleAtFixedRate_mid7 = clazz.GetMethod("scheduleAtFixedRate", "(Ljava/util/TimerTask;JJ)V");
        }
        
        public Timer(java.lang.String arg0) : 
                base(ctor0, new object[] {
                        arg0}) {
        }
        
        /// <summary>
        /// Calls the Java constructor with descriptor (Z)V; the bool is boxed into the one-element
        /// argument array.
        /// </summary>
        public Timer(bool arg0) : 
                base(ctor1, new object[] {
                        arg0}) {
        }
        
        public Timer() : 
                base(ctor2, new object[0]) {
        }
        
        public Timer(java.lang.String arg0, bool arg1) : 
                base(ctor3, new object[] {
                        arg0,
                        arg1}) {
        }
        
        /// <summary>
        /// Lets a subclass supply its own Java constructor handle and arguments instead of the ones
        /// resolved here.
        /// </summary>
        protected Timer(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Wraps an existing Java object reference instead of creating a new Java timer.
        /// </summary>
        public Timer(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        public virtual void cancel() {
            cancel_mid0.CallVoid(this, new object[0]);
        }
        
        /// <summary>
        /// The array follows (Ljava/util/TimerTask;JJ)V: the task first, then the two longs in the
        /// order given, so swapping arg1 and arg2 swaps the values Java receives.
        /// </summary>
        public virtual void schedule(TimerTask arg0, long arg1, long arg2) {
            schedule_mid1.CallVoid(this, new object[] {
                        arg0,
                        arg1,
                        arg2});
        }
        
        public virtual void schedule(TimerTask arg0, Date arg1) {
            schedule_mid2.CallVoid(this, new object[] {
                        arg0,
                        arg1});
        }
        
        public virtual void schedule(TimerTask arg0, long arg1) {
            schedule_mid3.CallVoid(this, new object[] {
                        arg0,
                        arg1});
        }
        
        public virtual void schedule(TimerTask arg0, Date arg1, long arg2) {
            schedule_mid4.CallVoid(this, new object[] {
                        arg0,
                        arg1,
                        arg2});
        }
        
        public virtual int purge() {
            int ret = purge_mid5.CallInt(this, new object[0]);
            return ret;
        }
        
        public virtual void scheduleAtFixedRate(TimerTask arg0, Date arg1, long arg2) {
            scheduleAtFixedRate_mid6.CallVoid(this, new object[] {
                        arg0,
                        arg1,
                        arg2});
        }
        
        /// <summary>
        /// Same argument layout as the three-argument long schedule overload, but routed through
        /// the scheduleAtFixedRate handle.
        /// </summary>
        public virtual void scheduleAtFixedRate(TimerTask arg0, long arg1, long arg2) {
            scheduleAtFixedRate_mid7.CallVoid(this, new object[] {
                        arg0,
                        arg1,
                        arg2});
        }
    }
}

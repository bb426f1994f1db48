/*
 * Represents the Java DOM EventException in C#. It can either create a new Java exception through
 * the (short, String) constructor or wrap an existing Java reference.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.events {
    public class EventException : java.lang.RuntimeException {
        public static readonly short UNSPECIFIED_EVENT_TYPE_ERR;
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        static EventException() {
            UNSPECIFIED_EVENT_TYPE_ERR = 0;
            clazz = JClass.ForName("org/w3c/dom/events/EventException");
            ctor0 = clazz.GetConstructor("(SLjava/lang/String;)V");
        }
        /// <summary>
        /// arg0 is the error code, such as UNSPECIFIED_EVENT_TYPE_ERR, and arg1 is the message.
        /// </summary>
        public EventException (short arg0, java.lang.String arg1) : base(ctor0, arg0, arg1) {
            return;
        }
        /// <summary>
        /// Lets subclasses pass their own JConstructor and arguments through to the base.
        /// </summary>
        protected EventException (JConstructor ctr, params System.Object[] args) : base(ctr, args) {
            return;
        }
        public EventException (JObject other) : base(other) {
            return;
        }
        public static JClass JClass { 
            get {
                return clazz;
            }
        }
    }
}

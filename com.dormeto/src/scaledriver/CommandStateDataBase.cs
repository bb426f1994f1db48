using System;
using Caffeine.Jni;

namespace com.dormeto.scaledriver {
    /// <summary>
    /// Base wrapper for Java command-state data; only the type is looked up, and no members are
    /// bound.
    /// </summary>
    public class CommandStateDataBase : java.lang.Object, com.dormeto.scaledriver.ICommandStateData {
        private static readonly JClass clazz;
        static CommandStateDataBase() {
            clazz = JClass.ForName("com/dormeto/scaledriver/CommandStateDataBase");
        }

        /// <summary>
        /// For subclasses that pass in their own Java constructor and its arguments.
        /// </summary>
        protected CommandStateDataBase(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public CommandStateDataBase(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}
    }
}

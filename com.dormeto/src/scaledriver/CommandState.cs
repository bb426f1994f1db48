using System;
using Caffeine.Jni;

namespace com.dormeto.scaledriver {
    /// <summary>
    /// Wrapper for the Java class com.dormeto.scaledriver.CommandState, which carries a command
    /// between send and receive; no members are bound.
    /// </summary>
    public class CommandState : java.lang.Object {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/scaledriver/CommandState");

        protected CommandState(JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public CommandState(JObject other) : base(other) {
        }

        public new static JClass JClass {get {return clazz;}}
    }

    /// <summary>
    /// Java interface com.dormeto.scaledriver.ICommandStateData; it declares no methods.
    /// </summary>
    public interface ICommandStateData {
    }
}

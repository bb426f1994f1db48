/*
 * Lets C# code drive a Java DOM Event object through the Event interface. The static constructor
 * sets the three phase codes, loads the Java Event class and caches ten method handles. Every
 * instance method is a single call through one handle on the wrapped object. Primitive results
 * come back through the matching typed call (CallShort, CallLong, CallBoolean), and object results
 * are wrapped in a new java.lang.String or EventTargetJNIImpl on each call.
 */
namespace org.w3c.dom.events
{
	
	using System;
	
	using Caffeine.Jni;
    
    
    public sealed class EventJNIImpl : java.lang.Object, Event
    {
		
		private static readonly JClass clazz;
		
		/// <summary>
		/// Phase codes 1 to 3 are set in the static constructor; the short returned by
		/// getEventPhase can be compared against them.
		/// </summary>
		public static readonly short CAPTURING_PHASE;
		
		public static readonly short AT_TARGET;
		
		public static readonly short BUBBLING_PHASE;
		
		private static readonly JMethod getType_mid0;

		private static readonly JMethod getTarget_mid1;

		private static readonly JMethod getTimeStamp_mid2;

		private static readonly JMethod getBubbles_mid3;

		private static readonly JMethod getCancelable_mid4;

		private static readonly JMethod getCurrentTarget_mid5;

		private static readonly JMethod getEventPhase_mid6;

		private static readonly JMethod initEvent_mid7;

		private static readonly JMethod preventDefault_mid8;

		private static readonly JMethod stopPropagation_mid9;

		static EventJNIImpl()
		{
            EventJNIImpl.CAPTURING_PHASE = 1;
            EventJNIImpl.AT_TARGET = 2;
            EventJNIImpl.BUBBLING_PHASE = 3;
            clazz = JClass.ForName("org/w3c/dom/events/Event");
			// Unlike CSSRule, Event's getType is resolved with a String return descriptor, so it
			// yields text rather than a numeric code.
			getType_mid0 = EventJNIImpl.clazz.GetMethod("getType", "()Ljava/lang/String;");
			getTarget_mid1 = EventJNIImpl.clazz.GetMethod("getTarget", "()Lorg/w3c/dom/events/EventTarget;");
			// J in the descriptor is a Java 64-bit long, which maps onto C# long without
			// narrowing; getTimeStamp reads it with CallLong.
			getTimeStamp_mid2 = EventJNIImpl.clazz.GetMethod("getTimeStamp", "()J");
			getBubbles_mid3 = EventJNIImpl.clazz.GetMethod("getBubbles", "()Z");
			getCancelable_mid4 = EventJNIImpl.clazz.GetMethod("getCancelable", "()Z");
			getCurrentTarget_mid5 = EventJNIImpl.clazz.GetMethod("getCurrentTarget", "()Lorg/w3c/dom/events/EventTarget;");
			getEventPhase_mid6 = EventJNIImpl.clazz.GetMethod("getEventPhase", "()S");
			// The descriptor (Ljava/lang/String;ZZ)V takes a string and two booleans and returns
			// nothing, so initEvent must pass arg0, arg1 and arg2 in exactly that order.
			initEvent_mid7 = EventJNIImpl.clazz.GetMethod("initEvent", "(Ljava/lang/String;ZZ)V");
			preventDefault_mid8 = EventJNIImpl.clazz.GetMethod("preventDefault", "()V");
			stopPropagation_mid9 = EventJNIImpl.clazz.GetMethod("stopPropagation", "()V");
		}
        
        public EventJNIImpl(JObject other) : 
                base(other)
        {
		}
        
        public static JClass JClass
        {
            get
            {
                return EventJNIImpl.clazz;
            }
        }
        
        public java.lang.String getType()
        {
            java.lang.String __return_val = new java.lang.String(EventJNIImpl.getType_mid0.CallObject(this));
            return __return_val;
        }
        
        public EventTarget getTarget()
        {
            // getTarget and getCurrentTarget call different Java methods, but each builds a fresh
            // EventTargetJNIImpl, so their results are never the same C# instance even if they
            // refer to one Java object.
            EventTargetJNIImpl __return_val = new EventTargetJNIImpl(EventJNIImpl.getTarget_mid1.CallObject(this));
            return __return_val;
        }
        
        public long getTimeStamp()
        {
            long __return_val = EventJNIImpl.getTimeStamp_mid2.CallLong(this);
            return __return_val;
        }
        
        public bool getBubbles()
        {
            bool __return_val = EventJNIImpl.getBubbles_mid3.CallBoolean(this);
            return __return_val;
        }
        
        public bool getCancelable()
        {
            bool __return_val = EventJNIImpl.getCancelable_mid4.CallBoolean(this);
            return __return_val;
        }
        
        public EventTarget getCurrentTarget()
        {
            EventTargetJNIImpl __return_val = new EventTargetJNIImpl(EventJNIImpl.getCurrentTarget_mid5.CallObject(this));
            return __return_val;
        }
        
        public short getEventPhase()
        {
            short __return_val = EventJNIImpl.getEventPhase_mid6.CallShort(this);
            return __return_val;
        }
        
        public void initEvent(java.lang.String arg0, bool arg1, bool arg2)
        {
            EventJNIImpl.initEvent_mid7.CallVoid(this, arg0, arg1, arg2);
        }
        
        public void preventDefault()
        {
            EventJNIImpl.preventDefault_mid8.CallVoid(this);
        }
        
        public void stopPropagation()
        {
            EventJNIImpl.stopPropagation_mid9.CallVoid(this);
        }
    }
}

// Stand-in for the outside animation library Transitions, written from the program's callers.
// It animates nothing: a transition sets the property to its end value at once.
using System;
using System.Reflection;
using System.Windows.Forms;

namespace Transitions
{
    /// <summary>How a transition would move over time; the stand-in does not wait for it.</summary>
    public interface ITransitionType
    {
    }

    public class TransitionType_Acceleration : ITransitionType
    {
        /// <param name="iTransitionTime">The length of the animation, in milliseconds.</param>
        public TransitionType_Acceleration(int iTransitionTime)
        {
        }
    }

    public class TransitionType_CriticalDamping : ITransitionType
    {
        /// <param name="iTransitionTime">The length of the animation, in milliseconds.</param>
        public TransitionType_CriticalDamping(int iTransitionTime)
        {
        }
    }

    public class Transition
    {
        /// <summary>Sets the named public property of the target to the destination value, converted
        /// to the property's type, on the control's own thread where the target is a control.</summary>
        public static void run(object target, string strPropertyName, object destinationValue, ITransitionType transitionMethod)
        {
            PropertyInfo property = target.GetType().GetProperty(strPropertyName, BindingFlags.Public | BindingFlags.Instance);
            if (property == null)
                throw new Exception("Object passed to Transition does not have the property: " + strPropertyName);
            object value = property.PropertyType.IsInstanceOfType(destinationValue)
                ? destinationValue
                : Convert.ChangeType(destinationValue, property.PropertyType);
            Control control = target as Control;
            if (control != null && control.InvokeRequired)
                control.Invoke(new Action(() => property.SetValue(target, value, null)));
            else
                property.SetValue(target, value, null);
        }
    }
}

using System;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Windows.Forms;

internal static class DesignerHelpers
{
    /// <summary>
    /// Gets the property descriptor matching the given propertyName via the target object.
    /// </summary>
    /// <param name="targetObject">Target object.</param>
    /// <param name="propertyName">Name of the target property.</param>
    /// <returns>Property info.</returns>
    internal static PropertyDescriptor GetProperty(IComponent targetObject, string propertyName)
    {
        // Returns null when no property has this name.
        return TypeDescriptor.GetProperties(targetObject)[propertyName];
    }

    /// <summary>
    /// Gets the IDesignerHost service from the given component object.
    /// </summary>
    /// <param name="targetObject">Target component object.</param>
    /// <returns>Service.</returns>
    internal static IDesignerHost GetDesignerHost(IComponent targetObject)
    {
        // Needs a sited component; Site is null outside a designer, and this line then throws.
        return (IDesignerHost)targetObject.Site.GetService(typeof(IDesignerHost));
    }

    /// <summary>
    /// Gets the IComponentChangeService service from the component object.
    /// </summary>
    /// <param name="targetObject">Target component object.</param>
    /// <returns>Service.</returns>
    internal static IComponentChangeService GetComponentChangeService(IComponent targetObject)
    {
        return (IComponentChangeService)targetObject.Site.GetService(typeof(IComponentChangeService));
    }

    /// <summary>
    /// Sets the provided participant target object's property value to specified one.
    /// </summary>
    /// <param name="targetObject">Target component object. Set the value of its property given.</param>
    /// <param name="propertyName">Name of the matching property.</param>
    /// <param name="value">New property value for changing.</param>
    internal static void SetPropertyInTransaction(IComponent targetObject, string propertyName, object value)
    {
        IComponentChangeService changeService = GetComponentChangeService(targetObject);
        PropertyDescriptor property = GetProperty(targetObject, propertyName);
        // The transaction groups the change into one undo unit.
        DesignerTransaction transaction = GetDesignerHost(targetObject).CreateTransaction();

        try
        {
            // Announced before the write so the designer can record the old state for undo.
            changeService.OnComponentChanging(targetObject, property);
            property.SetValue(targetObject, value);
            // Old and new values are passed as null, so listeners learn only which member changed.
            changeService.OnComponentChanged(targetObject, property, null, null);
            transaction.Commit();
            // Cleared after Commit so the finally block cancels only a transaction that did not
            // complete.
            transaction = null;
        }
        finally
        {
            // A live transaction reaches here when any step above throws, such as for an unknown
            // property name, and Cancel rolls the change back.
            if (transaction != null)
            {
                transaction.Cancel();
            }
        }
    }

    /// <summary>
    /// Sets the provided participant target object's property value to specified one.
    /// </summary>
    /// <param name="targetObject">Target object. Set the value of its property given.</param>
    /// <param name="propertyName">Name of the matching property.</param>
    /// <param name="value">New property value for changing.</param>
    internal static void SetPropertyValue(object targetObject, string propertyName, object value)
    {
        PropertyDescriptor property = TypeDescriptor.GetProperties(targetObject)[propertyName];

        if (property == null)
        {
            throw new ArgumentException("Matching " + propertyName + " property not found!", propertyName);
        }
        else
        {
            // Writes directly, with no transaction and no component change notification.
            property.SetValue(targetObject, value);
        }
    }
}

/*
 * Result codes for email, version, product, computer and registration checks.
 */
namespace libvs
{
    public enum MessageCodes
    {
        /// <summary>
        /// No explicit values, so this member is 0 and each later one counts up by one.
        /// </summary>
        EMAIL_EXIST,
        VERSION_EXIST,
        ID_NOT_EXIST,
        PRODUCT_NO_EXIST,
        PRODUCT_NOT_EXIST,
        BLACKLISTED_PRODUCT,
        BLACKLISTED_COMPUTER,
        PC_LIMIT_EXCEEDED,
        COMPUTER_EXIST,
        NONE_PASSWORD,
        TRIAL_EXPIRED,
        SUCCESS,
        NONE,
        FIRST_TIME_REG,
        SECOND_PC_REG,
        EXIST_PC_REG,
        PRODUCT_REGISTERING,
        VERSION_NOT_SUPPORT,
    }
}

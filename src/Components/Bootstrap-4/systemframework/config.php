<?php
define("PRODUCTION_MODE", __developmentmode);
define("SITE_NAME", "__sitename");
define("SITE_FAVICON", "__sitefavicon");
define("SITE_LOGO", "__sitelogo");
define("DEFAULT_PAGE", "__defaultpage");
define("DEFAULT_LANGUAGE", "__defaultlanguage");
define("APP_ID", "__appid");
define("META_THEME_COLOR", "__themecolor");
define("META_AUTHOR", "__metaauthor");
define("META_DESCRIPTION", "__metadescription");
define("META_KEYWORDS", "__metakeywords");
define("META_VIEWPORT", "__metaviewport");
define("PAGE_ENCODING", "__pageenconding");
define("MAX_RECORD_COUNT", __maxrecordlimit);

define("USE_SMTP", __usesmtp);
define("SMTP_USERNAME", "__smtpusername");
define("SMTP_PASSWORD", "__smtppassword");
define("SMTP_HOST", "__smtphost");
define("SMTP_PORT", "__smtpport");
define("DEFAULT_EMAIL_ACCOUNT_NAME", "__defaultemailaccountname");
define("DEFAULT_EMAIL", "__defaultemail");

define("DB_TYPE", "__dbtype");
define("DB_HOST", "__dbhost");
define("DB_USERNAME", "__dbuser");
define("DB_PASSWORD", "__dbpassword");
define("DB_NAME", "__dbname");
define("DB_PORT", "__dbport");
define("DB_CHARSET", "__dbcharset");

__userdefinedid
__userdefinedusername
__userdefinedrole
__userdefinedemail
__userdefinedphoto
__cloudinaryconfig

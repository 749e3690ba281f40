<?php
/**
 * Base of every controller of the generated app.
 */
class BaseController
{
	/**
	 * Pages that can be opened without logging in.
	 */
	public $exclude_auth_pages = array(__allpageexclude);
}

<?php
/**
 * View helpers of the generated app.
 */
class Html
{
}

<?php
__allmenulist
?>
<div id="appheader" data-submenu="__navbartype">
	__allpagemenulist
	__submenustylelisttag
	__menuhtmlcontent
</div>

<!DOCTYPE html>
<html__directionforarabic>
<head>
	<meta charset="<?php echo PAGE_ENCODING; ?>">
	<meta name="viewport" content="<?php echo META_VIEWPORT; ?>">
	<title><?php echo SITE_NAME; ?></title>
	<link rel="stylesheet" href="assets/css/__pagefontcss.css">
	__themecssinclude
	<link rel="stylesheet" href="assets/css/custom-style.css">
</head>
<body id="__pagebodyid">
	<div id="app">
		<router-view></router-view>
		__includepagefooter
	</div>
	__vuescript
	__themejsinclude
	<script src="assets/js/vue-script.js"></script>
	<script>
		var routes = [
			__allvueroutecomponent
		];
	</script>
</body>
</html>

<!DOCTYPE html>
<html__directionforarabic>
<head>
	<meta charset="<?php echo PAGE_ENCODING; ?>">
	<meta name="viewport" content="<?php echo META_VIEWPORT; ?>">
	<title><?php echo SITE_NAME; ?></title>
	<link rel="icon" href="assets/images/<?php echo SITE_FAVICON; ?>">
	<link rel="stylesheet" href="assets/css/__pagefontcss.css">
	__themecssinclude
	<link rel="stylesheet" href="assets/css/custom-style.css">
</head>
<body id="__pagebodyid">
	<div id="app">
		<div v-if="flashMsg" class="alert alert-success flash-msg">{{ flashMsg }}</div>
		<router-view></router-view>
		__includepagefooter
	</div>
	<script>
		var appBaseUrl = '<?php echo set_url(''); ?>';
		var defaultPageLimit = <?php echo intval(MAX_RECORD_COUNT); ?>;
	</script>
	__vuescript
	__themejsinclude
	<script src="assets/js/vue-script.js"></script>
	<?php
	$components = array(
		__allcomponentfilename
	);
	foreach($components as $file){
		if(file_exists("app/views/partials/" . $file)){
			include "app/views/partials/" . $file;
		}
	}
	?>
	<script>
		var routes = [
			__allvueroutecomponent
		];
		startApp(routes);
	</script>
</body>
</html>
